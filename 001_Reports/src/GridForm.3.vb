' Reacts to edits in the grid. After a single cell changes, HandleColumnValueChanged normalizes
' and rounds the value, fills defaults into any blank columns, and clears flag and count columns
' that do not apply to the row's current text values. It then runs column-specific prompts or 0 to
' 100 clamps, recalculates the row and validates it. HandleRefreshRequest runs after a row update
' and recalculates the totals. Both handlers set the shared _gridChanged flag.
Partial Public Class GridForm
    Inherits System.Windows.Forms.Form

    Private Sub HandleColumnValueChanged(ByVal sender As Object, ByVal e As UserControl.myC1TrueDBGrid.ColEventArgs) Handles Grid.AfterColUpdate
        _gridChanged = True
        Dim grid As UserControl.myC1TrueDBGrid = CType(sender, UserControl.myC1TrueDBGrid)
        With grid
            ' Every edit goes through AppHelpers.ValueOrDbNull before any rule below reads it.
            .Columns(e.ColIndex).Value = AppHelpers.ValueOrDbNull(.Columns(e.ColIndex).Value)
            Select Case .Columns(e.ColIndex).DataField
                Case "", "耕琬屷晲а", "望颕榉駙", "", "剷妓匜偶а", "", "攽媙凔岖"
                    ' Only the listed data fields are rounded, using RoundNumber with arguments 0
                    ' and 1. Other columns keep their value as typed.
                    .Columns(e.ColIndex).Value = AppHelpers.RoundNumber(.Columns(e.ColIndex).Value, 0, 1)
            End Select
            ' Defaults are written only into DBNull cells, so existing values survive. They are
            ' filled before the dependent rules below, so those rules compare against the defaults
            ' rather than blanks.
            If IsDBNull(.Columns("严ㅱ騇").Value) Then .Columns("严ㅱ騇").Value = GetNextRowNumber()
            If IsDBNull(.Columns("匹匄Ȱ").Value) Then .Columns("匹匄Ȱ").Value = "辱歝卶"
            If IsDBNull(.Columns("焣幣").Value) Then .Columns("焣幣").Value = False
            If IsDBNull(.Columns("牙颭").Value) Then .Columns("牙颭").Value = False
            If IsDBNull(.Columns("殏婛偰圉").Value) Then .Columns("殏婛偰圉").Value = 5
            If IsDBNull(.Columns("儚剰枺濗а").Value) Then .Columns("儚剰枺濗а").Value = "官饌"
            If IsDBNull(.Columns("儚剰攜隑а").Value) Then .Columns("儚剰攜隑а").Value = 12
            If IsDBNull(.Columns("于桩币瘪а").Value) Then .Columns("于桩币瘪а").Value = 100
            ' ToStringOrDefault reads a null as the supplied default. This boolean is forced False
            ' unless the type column holds one specific value and the second text column matches
            ' none of the four listed values.
            If AppHelpers.ToStringOrDefault(.Columns("匹匄Ȱ").Value, "") <> "辱歝卶" _
                OrElse AppHelpers.ToStringOrDefault(.Columns("儚剰枺濗а").Value, "") = "旤媘熆" _
                OrElse AppHelpers.ToStringOrDefault(.Columns("儚剰枺濗а").Value, "") = "4ĵȴ̦徘皆" _
                OrElse AppHelpers.ToStringOrDefault(.Columns("儚剰枺濗а").Value, "") = "4İȴ̦徘皆" _
                OrElse AppHelpers.ToStringOrDefault(.Columns("儚剰枺濗а").Value, "") = "1彷啅硈" Then
                .Columns("焣幣").Value = False
            End If
            ' The second boolean follows the same pattern, but keys on a different type value and
            ' a shorter exclusion list.
            If AppHelpers.ToStringOrDefault(.Columns("匹匄Ȱ").Value, "") <> "枟欻灚" _
                OrElse AppHelpers.ToStringOrDefault(.Columns("儚剰枺濗а").Value, "") = "旤媘熆" _
                OrElse AppHelpers.ToStringOrDefault(.Columns("儚剰枺濗а").Value, "") = "4ĵȴ̦徘皆" _
                OrElse AppHelpers.ToStringOrDefault(.Columns("儚剰枺濗а").Value, "") = "4İȴ̦徘皆" Then
                .Columns("牙颭").Value = False
            End If
            ' The integer column keeps its value only when the type column matches and the second
            ' text column holds one of two values. Otherwise it is cleared, which also removes the
            ' default of 5 set above.
            If AppHelpers.ToStringOrDefault(.Columns("匹匄Ȱ").Value, "") <> "枟欻灚" _
                OrElse (AppHelpers.ToStringOrDefault(.Columns("儚剰枺濗а").Value, "") <> "旤媘驌" _
                AndAlso AppHelpers.ToStringOrDefault(.Columns("儚剰枺濗а").Value, "") <> "1彷啅硈") Then
                .Columns("殏婛偰圉").Value = DBNull.Value
            End If
            Select Case .Columns(e.ColIndex).DataField
                Case ""
                    ' ToDecimalOrDefault uses 0 as its default, so a blank or unparsable cell
                    ' counts as zero here.
                    If AppHelpers.ToDecimalOrDefault(.Columns("").Value, 0) = 0 Then
                        If AppHelpers.ToDecimalOrDefault(.Columns("").Value, 0) <> 0 OrElse AppHelpers.ToDecimalOrDefault(.Columns("望颕榉駙").Value, 0) <> 0 Then
                            ' Only a Yes answer clears the two columns. No leaves them unchanged.
                            If AppHelpers.ShowYesNoMessage("", MessageBoxIcon.Question) = DialogResult.Yes Then
                                .Columns("").Value = DBNull.Value
                                .Columns("望颕榉駙").Value = DBNull.Value
                            End If
                        End If
                    Else
                        If AppHelpers.ToDecimalOrDefault(.Columns("").Value, 0) = 0 AndAlso AppHelpers.ToDecimalOrDefault(.Columns("望颕榉駙").Value, 0) = 0 Then
                            Dim msgstr As String = "吉磳ȸ㌍" & AppHelpers.ToStringOrDefault(.Columns("后磲Ȱ").Value, "") & "「" & "勭厤潱鹶㭽傞" & "" & 2016 & "剩㼹䨫㪈鏹羽汴䒸䡠㔶\uD7BFࣼ䷼ᬖ"
                            ' Yes copies the value into another column. No blanks the edited
                            ' column, copies it over and shows an information message instead.
                            If AppHelpers.ShowYesNoMessage(msgstr, MessageBoxIcon.Question) = DialogResult.Yes Then
                                .Columns("未影岢僕宕" & ChrW(&H530)).Value = .Columns("").Value
                                .Columns("望颕榉駙").Value = DBNull.Value
                            Else
                                .Columns("").Value = DBNull.Value
                                .Columns("望颕榉駙").Value = .Columns("").Value
                                AppHelpers.ShowMessage("捿" & 2015 & "幥︙㉡搤唒噸涀鷒㢛塭墜㭑㱣䌏㹖㽆" & ChrW(&H2003), MessageBoxIcon.Information)
                            End If
                        ElseIf AppHelpers.ToDecimalOrDefault(.Columns("").Value, 0) <> 0 AndAlso .Columns("").Text <> .Columns("").Text Then
                            If AppHelpers.ShowYesNoMessage("棍赫准东" & vbNewLine & "棍蝑曢偟$" & "凹䰻機\uE848", MessageBoxIcon.Question) = DialogResult.Yes Then
                                .Columns("").Value = .Columns("").Value
                                .Columns("望颕榉駙").Value = DBNull.Value
                            End If
                        End If
                    End If
                Case "殏婛偰圉"
                    ' This clamps the value into 0 to 100. For example, 150 becomes 100 and -5
                    ' becomes 0. A non-numeric entry reads as 0 and is left as typed.
                    If AppHelpers.ToIntegerOrDefault(.Columns("殏婛偰圉").Value, 0) > 100 Then
                        .Columns("殏婛偰圉").Value = 100
                    End If
                    If AppHelpers.ToIntegerOrDefault(.Columns("殏婛偰圉").Value, 0) < 0 Then
                        .Columns("殏婛偰圉").Value = 0
                    End If
                Case "于桩币瘪а"
                    If AppHelpers.ToIntegerOrDefault(.Columns("于桩币瘪а").Value, 0) > 100 Then
                        .Columns("于桩币瘪а").Value = 100
                    End If
                    If AppHelpers.ToIntegerOrDefault(.Columns("于桩币瘪а").Value, 0) < 0 Then
                        .Columns("于桩币瘪а").Value = 0
                    End If
            End Select
        End With
        ' Recalculation runs after defaults and clamps are applied, so it sees the final row
        ' values.
        RecalculateRow(grid)
        ' The exclamation message appears when ValidateRow returns True for the current row.
        If ValidateRow(grid.Row) Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' This runs on the grid's AfterUpdate event and refreshes the totals. It also sets the same
    ''' flag as the column handler.
    ''' </summary>
    Private Sub HandleRefreshRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.AfterUpdate
        _gridChanged = True
        RecalculateTotals()
    End Sub

End Class
