' Builds the nested report content from the form's input controls and the two grids on _gridPanel,
' and holds small helpers for that content. FillReport appends Row2, Group and Item elements in a
' fixed order, reading text from _subFormFour controls and from GRD1/GRD2 cells and column
' footers. It calls AppendDateCell wherever a date heading is needed. PruneElement is a separate
' recursive pass that strips empty branches from a built XmlElement. HasNode looks up an element
' by one attribute value, and CalculateAmount multiplies a value by a database figure for two
' specific codes.
Option Strict Off
Option Explicit On

Imports System.Xml

Partial Public Class RegistrationForm
    Inherits System.Windows.Forms.Form

#Region " Helper"

    ''' <summary>
    ''' Writes everything under a single Row2 element appended to xmlRe. Apart from the footer
    ''' items, nothing marks which cell an Item holds except its position, so reordering, adding or
    ''' dropping any append shifts every later value in the output.
    ''' </summary>
    Private Sub FillReport(ByVal xmlRe As ElementBuilder)

        Dim Row2Node, Row1Node As ElementBuilder
        Dim GroupNode, ItemsNode As ElementBuilder
        Dim ItemNode As ElementBuilder
        Dim GroupNode1, GroupNode2, ItemsNode1 As ElementBuilder

        ' The attribute set here is the only attribute on Row2; all later content nests beneath
        ' it.
        Row2Node = xmlRe.AppendElement("Row2")
        Row2Node.AddAttribute(TextTransformer.TransformAndIntern("tŢɥͤ"), TextTransformer.TransformAndIntern("0"))

        ' The first block is a group holding one amount, then a sub-group of three values, then a
        ' named total item; the Name attribute tells the total apart from its siblings.
        GroupNode = Row2Node.AppendElement("Group")
        GroupNode.AppendElement("Item").AppendText(_subFormFour.AmountTextBox1.Text, True)
        ItemsNode = GroupNode.AppendElement("Group")
        ItemsNode.AppendElement("Item").AppendText(_subFormFour.AmountTextBox2.Text, True)
        ItemsNode.AppendElement("Item").AppendText(_subFormFour.BasisLabel.Text, True)
        ItemsNode.AppendElement("Item").AppendText(_subFormFour.AllowanceText.Text, True)
        ItemNode = GroupNode.AppendElement("Item")
        ItemNode.AddAttribute("Name", TextTransformer.TransformAndIntern("0"))
        ItemNode.AppendText(_subFormFour.TotalLabel.Text, True)

        ' The second block is two amounts followed by two sub-groups of two labels each; unlike
        ' the first block, it has no named total.
        GroupNode = Row2Node.AppendElement("Group")
        GroupNode.AppendElement("Item").AppendText(_subFormFour.BaseAmountBox.Text, True)
        GroupNode.AppendElement("Item").AppendText(_subFormFour.AvailableAmountLabel.Text, True)
        ItemsNode = GroupNode.AppendElement("Group")
        ItemsNode.AppendElement("Item").AppendText(_subFormFour.FirstBracketLabel.Text, True)
        ItemsNode.AppendElement("Item").AppendText(_subFormFour.FirstBracketRemainderLabel.Text, True)
        ItemsNode = GroupNode.AppendElement("Group")
        ItemsNode.AppendElement("Item").AppendText(_subFormFour.NoteLabel3.Text, True)
        ItemsNode.AppendElement("Item").AppendText(_subFormFour.FeeLabel.Text, True)

        ' 特殊記事欄
        Row2Node.AppendElement("Item").AppendText(_subFormFour.txtTokusyu.Text, False)

        ' Row1Node is nested inside Row2Node rather than placed beside it, so all grid-derived
        ' content sits one level deeper than the form fields.
        Row1Node = Row2Node.AppendElement("Group")
        GroupNode = Row1Node.AppendElement("Group")
        ' Adds the era, era year, month and day of 2016-12-31 as the heading for the grid section;
        ' the return value is not needed because the group is modified in place.
        AppendDateCell(GroupNode.Self, DateSerial(2016, 12, 31), True, True, True)

        ItemsNode = Row1Node.AppendElement("Group")

        ' Rows 18 to 22 of GRD1 each become a three-item group, read from the same three column
        ' keys in the same order. The flag passed to AppendText is False for the first column and
        ' True for the other two.
        For iRow As Integer = 18 To 22
            ItemNode = ItemsNode.AppendElement("Group")
            With ItemNode
                .AppendElement("Item").AppendText(_gridPanel.GRD1.Item(iRow, TextTransformer.TransformAndIntern("秒矬嘌")), False)
                .AppendElement("Item").AppendText(_gridPanel.GRD1.Item(iRow, TextTransformer.TransformAndIntern("朝颗")), True)
                .AppendElement("Item").AppendText(_gridPanel.GRD1.Item(iRow, TextTransformer.TransformAndIntern("朝昪")), True)
            End With
        Next iRow

        ' This group holds the opening-date column: a month/day heading for 2016-01-01, no era
        ' because seq is False, then rows 0 to 17 of the second column key.
        GroupNode1 = ItemsNode.AppendElement("Group")
        GroupNode = GroupNode1.AppendElement("Group")
        AppendDateCell(GroupNode.Self, DateSerial(2016, 1, 1), False, True, True)
        ' The rows are written out one by one rather than in a loop, so any row can be skipped or
        ' added; row indexes must keep matching the layout order.
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(0, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(1, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(2, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(3, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(4, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(5, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(6, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(7, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(8, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(9, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(10, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(11, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(12, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(13, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(14, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(15, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(16, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(17, TextTransformer.TransformAndIntern("朝颗")), True)
        ' The closing item carries the Name attribute and takes the column's FooterText, not a
        ' cell value, so it reflects whatever total the grid shows in its footer.
        ItemNode = GroupNode1.AppendElement("Item")
        ItemNode.AddAttribute("Name", TextTransformer.TransformAndIntern("0"))
        ItemNode.AppendText(_gridPanel.GRD1.Columns(TextTransformer.TransformAndIntern("朝颗")).FooterText, True)

        ' This group mirrors the previous one for the third column key under a 2016-12-31 heading.
        ' It has one more item than that group because of row 23.
        GroupNode2 = ItemsNode.AppendElement("Group")
        GroupNode = GroupNode2.AppendElement("Group")
        AppendDateCell(GroupNode.Self, DateSerial(2016, 12, 31), False, True, True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(0, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(1, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(2, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(3, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(4, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(5, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(6, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(7, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(8, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(9, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(10, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(11, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(12, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(13, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(14, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(15, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(16, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(17, TextTransformer.TransformAndIntern("朝昪")), True)
        ' Row 23 is read only for this column, so the two date columns of GRD1 differ in length:
        ' 18 items and 19 items, each followed by a footer.
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD1.Item(23, TextTransformer.TransformAndIntern("朝昪")), True)
        ItemNode = GroupNode2.AppendElement("Item")
        ItemNode.AddAttribute("Name", TextTransformer.TransformAndIntern("0"))
        ItemNode.AppendText(_gridPanel.GRD1.Columns(TextTransformer.TransformAndIntern("朝昪")).FooterText, True)

        ' The GRD2 section repeats the GRD1 pattern inside its own group, using different row
        ' selections.
        ItemsNode1 = Row1Node.AppendElement("Group")
        ItemsNode = ItemsNode1.AppendElement("Group")

        ' The loop variable is named iCol but is passed as the row argument, the same position
        ' iRow takes for GRD1. Rows 5 to 12 give eight three-item groups.
        For iCol As Integer = 5 To 12
            ItemNode = ItemsNode.AppendElement("Group")
            With ItemNode
                .AppendElement("Item").AppendText(_gridPanel.GRD2.Item(iCol, TextTransformer.TransformAndIntern("秒矬嘌")), False)
                .AppendElement("Item").AppendText(_gridPanel.GRD2.Item(iCol, TextTransformer.TransformAndIntern("朝颗")), True)
                .AppendElement("Item").AppendText(_gridPanel.GRD2.Item(iCol, TextTransformer.TransformAndIntern("朝昪")), True)
            End With
        Next iCol

        ' The opening column for GRD2 takes only rows 0 to 4, 13 and 22, so it has seven cells
        ' plus a footer.
        GroupNode1 = ItemsNode1.AppendElement("Group")
        GroupNode = GroupNode1.AppendElement("Group")
        AppendDateCell(GroupNode.Self, DateSerial(2016, 1, 1), False, True, True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(0, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(1, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(2, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(3, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(4, TextTransformer.TransformAndIntern("朝颗")), True)
        ' The gap after row 4 is deliberate in the sense that rows 5 to 12 are already written by
        ' the loop above.
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(13, TextTransformer.TransformAndIntern("朝颗")), True)
        GroupNode1.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(22, TextTransformer.TransformAndIntern("朝颗")), True)
        ItemNode = GroupNode1.AppendElement("Item")
        ItemNode.AddAttribute("Name", TextTransformer.TransformAndIntern("0"))
        ItemNode.AppendText(_gridPanel.GRD2.Columns(TextTransformer.TransformAndIntern("朝颗")).FooterText, True)

        ' The closing column for GRD2 takes rows 0 to 4, 13 and 21 to 23. That gives nine cells,
        ' two more than the opening column, so the two lists must not be assumed to line up.
        GroupNode2 = ItemsNode1.AppendElement("Group")
        GroupNode = GroupNode2.AppendElement("Group")
        AppendDateCell(GroupNode.Self, DateSerial(2016, 12, 31), False, True, True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(0, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(1, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(2, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(3, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(4, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(13, TextTransformer.TransformAndIntern("朝昪")), True)
        ' Row 21 appears only in this column and row 23 only here and in GRD1's closing column.
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(21, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(22, TextTransformer.TransformAndIntern("朝昪")), True)
        GroupNode2.AppendElement("Item").AppendText(_gridPanel.GRD2.Item(23, TextTransformer.TransformAndIntern("朝昪")), True)
        ItemNode = GroupNode2.AppendElement("Item")
        ItemNode.AddAttribute("Name", TextTransformer.TransformAndIntern("0"))
        ItemNode.AppendText(_gridPanel.GRD2.Columns(TextTransformer.TransformAndIntern("朝昪")).FooterText, True)

    End Sub

    ''' <summary>
    ''' Returns True when at least one element anywhere in the document carries the fixed attribute
    ''' with the given value.
    ''' </summary>
    Private Function HasNode(ByVal element1 As XmlDocument, ByVal attribute2 As String) As Boolean

        Dim element As XmlNode
        ' The XPath is built by plain concatenation: the descendant-or-self pattern, the attribute
        ' test, the value in attribute2, then a fixed suffix.
        Dim condition As String = "//*[@秒矬嘌='" & attribute2 & TextTransformer.TransformAndIntern("%Ŝ")
        element = element1.SelectSingleNode(condition)
        ' SelectSingleNode returns Nothing when nothing matches, and that is the only case that
        ' yields False.
        If IsNothing(element) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Appends up to four date-part elements under r2 and returns r2 itself, so the result can be
    ''' chained or ignored.
    ''' </summary>
    Private Function AppendDateCell(ByVal r2 As ElementBuilder, ByVal HIDUKE As Object, ByVal seq As Boolean, _
                                    ByVal mo As Boolean, ByVal day As Boolean) As ElementBuilder

        ' DBNull and any value that IsDate rejects leave r2 untouched; no element is added and no
        ' exception is raised.
        If IsDBNull(HIDUKE) = True Then
            Return r2
        ElseIf IsDate(HIDUKE) = False Then
            Return r2
        End If

        ' This implicit conversion relies on Option Strict Off and is reached only after IsDate
        ' has accepted the value.
        Dim HDDT As DateTime = HIDUKE
        With r2
            ' Each flag adds its part independently, in the order era and era year, month, day.
            ' For example, 2016-12-31 with seq False and mo and day True appends two elements,
            ' with texts 12 and 31.
            If seq = True Then
                .AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("fŰɠ")).AppendText(AppHelpers.GetJapaneseEra(HDDT), False)
                .AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("{Ÿ")).AppendText(AppHelpers.GetJapaneseEraYear(HDDT), False)
            End If
            If mo = True Then
                .AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("oŬ")).AppendText(HDDT.Month, False)
            End If
            If day = True Then
                .AppendElement(TextTransformer.TransformAndIntern("dŧɯ"), TextTransformer.TransformAndIntern("fť")).AppendText(HDDT.Day, False)
            End If
        End With

        ' r2 is returned whether or not anything was appended, so callers cannot tell from the
        ' result whether a date was written.
        Return r2

    End Function

    ''' <summary>
    ''' The return type is Object so that it can carry either a Decimal or DBNull. DBNull means a1
    ''' was not one of the two accepted codes.
    ''' </summary>
    Private Function CalculateAmount(ByVal Ref_Value As Object, ByVal a1 As Object, ByVal a2 As Object) As Object

        Dim goukei As Decimal
        Dim kensu As Decimal
        Dim hiritu As Decimal

        ' a1 is compared as a string with a default of empty text, so Nothing or DBNull never
        ' match and fall through to DBNull.
        If AppHelpers.ToStringOrDefault(a1, "") = TextTransformer.TransformAndIntern("4ĵȴ̦徘皆") _
           OrElse AppHelpers.ToStringOrDefault(a1, "") = TextTransformer.TransformAndIntern("4İȴ̦徘皆") Then
            ' a2 defaults to 0 when it cannot be read as an integer, and that 0 then goes into the
            ' query criteria.
            Dim yobi1 As Integer = AppHelpers.ToIntegerOrDefault(a2, 0)
            goukei = AppHelpers.ToDecimalOrDefault(Ref_Value, 0)
            ' Runs a scalar query whose condition text is built from a1, a fixed fragment and
            ' yobi1. If the query yields no usable number, kensu becomes 0 and the result is 0.
            kensu = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(TextTransformer.TransformAndIntern("俞謾熆"), TextTransformer.TransformAndIntern("儜剶熆"), _
                    "" & AppHelpers.ToStringOrDefault(a1, "") & TextTransformer.TransformAndIntern("*ĬɪͤѭԨ蘗爮噱汴ਣିడ") & CStr(yobi1)), 0)
            ' For example, a Ref_Value of 1500 and a database value of 3 give 4500, which is then
            ' passed to RoundNumber with 0 and 3 before being converted back to Decimal (0 if that
            ' fails).
            hiritu = AppHelpers.ToDecimalOrDefault(AppHelpers.RoundNumber(goukei * kensu, 0, 3), 0)
            Return hiritu
        End If

        ' Every other code yields DBNull rather than 0, so callers can leave a cell empty instead
        ' of showing zero.
        Return DBNull.Value

    End Function

    ''' <summary>
    ''' Removes empty descendant elements and reports whether element itself is now removable; the
    ''' caller decides whether to remove the top-level element.
    ''' </summary>
    Private Function PruneElement(ByVal element As XmlElement) As Boolean

        Dim result As Boolean
        ' An element with children is removable only if every child is an element that was itself
        ' removable.
        If element.HasChildNodes Then
            result = True
            ' The loop walks backwards so that RemoveChild never shifts the index of a child still
            ' to be visited.
            For n As Integer = element.ChildNodes.Count - 1 To 0 Step -1
                Dim nd As XmlNode = element.ChildNodes(n)
                Select Case nd.NodeType
                    Case XmlNodeType.Element
                        ' A removable child is deleted at once. If all children go, element ends
                        ' up childless yet still returns True, regardless of its own attributes.
                        If PruneElement(CType(nd, XmlElement)) Then
                            element.RemoveChild(nd)
                        Else
                            result = False
                        End If
                    ' Any text, comment or other non-element child makes the element
                    ' non-removable, even if it holds only whitespace.
                    Case Else
                        result = False
                End Select
            Next
            Return result
        ElseIf element.HasAttribute(TextTransformer.TransformAndIntern("Lŀɑ͇ч")) = True Then
            Return False
        Else
            ' A childless element without that attribute counts as empty.
            Return True
        End If

    End Function

#End Region
End Class
