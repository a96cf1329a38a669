' Copies label text and grid cell values from the controls on _subFormTwo into a nested element
' tree under a caller-supplied ElementBuilder, using AppendElement, AddAttribute and AppendText.
' BuildXmlDocument appends one root element and then fills it in a fixed order: first an option
' block, then four sections. The sections read, in turn, GRD1 with SecondaryGrid, DetailGrid4,
' DetailGrid, and DetailGrid5. Each section holds one element per grid row, read by hard-coded row
' index and column key, followed by total elements. Every element name, attribute name, column key
' and literal text first passes through TextTransformer.TransformAndIntern. Children appear in the
' order of the calls, so moving any step changes the position of elements in the output.
Imports C1.Win.C1TrueDBGrid

Partial Public Class RegistrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the tree in place under parentNode and returns nothing. The grids are read directly,
    ''' so they must already hold their rows. The highest row indexes read are 16 in GRD1, 3 in
    ''' SecondaryGrid, 14 in DetailGrid4, 4 in DetailGrid and 4 in DetailGrid5. Each grid control is
    ''' cast with CType to C1TrueDBGrid, which throws InvalidCastException if the control is of
    ''' another type. The Kamoku01 to Kamoku15 controls supply the label text of GRD1 rows 0 to 15.
    ''' </summary>
    Private Sub BuildXmlDocument(ByVal parentNode As ElementBuilder)
        ' Row index into GRD1 for all three GRD1 loops. It runs 0 to 5, then 6 to 8, then 9 to 11,
        ' then 13 to 15, and is never 12.
        Dim ocn As Integer
        ' Holds the label texts for the GRD1 rows currently being written. It is rebuilt three
        ' times with three entries after the first batch of six, so each loop must rebase ocn
        ' before indexing it.
        Dim to_sv() As String
        Dim rootNode As ElementBuilder
        Dim optionNode As ElementBuilder
        Dim sectionNode As ElementBuilder
        Dim groupNode As ElementBuilder
        Dim rowNode As ElementBuilder
        Dim subNode As ElementBuilder
        Dim totalNode As ElementBuilder
        Dim cellNode As ElementBuilder
        ' Loop indexes for SecondaryGrid, DetailGrid4, DetailGrid and DetailGrid5 respectively.
        ' Each grid has its own counter, and no value carries over between them.
        Dim i_kmk1 As Integer
        Dim i_kmk2 As Integer
        Dim i_kmk3 As Integer
        Dim i_kmk4 As Integer

        ' The single root element under parentNode. Every later element is appended to it or to
        ' one of its descendants, never to parentNode directly.
        rootNode = parentNode.AppendElement(TextTransformer.TransformAndIntern(""))
        ' The root carries one attribute whose value is the transformed literal "0".
        rootNode.AddAttribute(TextTransformer.TransformAndIntern("tŢɥͤ"), TextTransformer.TransformAndIntern("0"))
        rootNode.AppendElement(TextTransformer.TransformAndIntern("")).AddAttribute(TextTransformer.TransformAndIntern("Lŀɑ͇ч"), TextTransformer.TransformAndIntern(""))
        ' The option block holds one or two children, depending on the HasNode result.
        optionNode = rootNode.AppendElement(TextTransformer.TransformAndIntern(""))
        ' HasNode inspects the whole owning document, not just this method's output. The result
        ' therefore depends on what parentNode's document already contained before this call. When
        ' it is false, the option block gets only the unconditional child on the next step.
        If HasNode(optionNode.OwnerDocument, TextTransformer.TransformAndIntern("")) Then
            optionNode.AppendElement(TextTransformer.TransformAndIntern("")).AddAttribute(TextTransformer.TransformAndIntern("Lŀɑ͇ч"), TextTransformer.TransformAndIntern(""))
        End If
        ' Always appended, and after the conditional child, so when both exist the conditional one
        ' comes first.
        optionNode.AppendElement(TextTransformer.TransformAndIntern("")).AddAttribute(TextTransformer.TransformAndIntern("Lŀɑ͇ч"), TextTransformer.TransformAndIntern(""))
        optionNode = Nothing
        ' First section. Its group element collects GRD1 rows 0 to 8, while rows 9 to 15 and the
        ' total elements go straight into the section after the group.
        sectionNode = rootNode.AppendElement(TextTransformer.TransformAndIntern(""))
        groupNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        ' First batch of six labels, Kamoku01 to Kamoku06, which pair one-to-one with GRD1 rows 0
        ' to 5 because ocn starts at 0 here.
        to_sv = New String() {_subFormTwo.Kamoku01.Text, _subFormTwo.Kamoku02.Text, _subFormTwo.Kamoku03.Text, _subFormTwo.Kamoku04.Text, _subFormTwo.Kamoku05.Text, _subFormTwo.Kamoku06.Text}
        ' Each row gets eight value elements in a fixed order. The order is: the label, two GRD1
        ' columns, a sub-element with two columns, two more columns, and a second sub-element with
        ' two columns. The loops for rows 6 to 8 and 9 to 11 repeat this body exactly, so a layout
        ' change must be made in all three.
        For ocn = 0 To 5
            rowNode = groupNode.AppendElement(TextTransformer.TransformAndIntern(""))
            ' Label text goes in with the second AppendText argument False, while every GRD1 cell
            ' value in this loop goes in with True.
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(to_sv(ocn), False)
            ' Item(row, key) reads the cell at row ocn in the column named by the transformed key.
            ' The same keys recur in every GRD1 loop, so a renamed grid column must be renamed in
            ' each call.
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("佘俛镠剉")), True)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("反筩鏎")), True)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望颕杲鋎")), True)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望颕鏓魌")), True)
            subNode = Nothing
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("貭姱鏓魌")), True)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("涌趸嘊褉")), True)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望昨杲鋎")), True)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望昨鏓魌")), True)
            subNode = Nothing
            rowNode = Nothing
        Next
        ' Second batch of three labels, Kamoku07 to Kamoku09, for GRD1 rows 6 to 8. These rows
        ' still go into the same groupNode as rows 0 to 5.
        to_sv = New String() {_subFormTwo.Kamoku07.Text, _subFormTwo.Kamoku08.Text, _subFormTwo.Kamoku09.Text}
        For ocn = 6 To 8
            rowNode = groupNode.AppendElement(TextTransformer.TransformAndIntern(""))
            ' The label index is rebased. For ocn 6 it reads to_sv(0), which is Kamoku07, and for
            ' ocn 8 it reads to_sv(2), which is Kamoku09. Indexing with ocn itself would throw
            ' IndexOutOfRangeException, because the array now has length 3.
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(to_sv(ocn - 6), False)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("佘俛镠剉")), True)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("反筩鏎")), True)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望颕杲鋎")), True)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望颕鏓魌")), True)
            subNode = Nothing
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("貭姱鏓魌")), True)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("涌趸嘊褉")), True)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望昨杲鋎")), True)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望昨鏓魌")), True)
            subNode = Nothing
            rowNode = Nothing
        Next
        ' Closes the group. Rows 9 to 11 are appended to sectionNode itself, so they become
        ' siblings following the group rather than members of it.
        groupNode = Nothing
        ' Third batch, Kamoku10 to Kamoku12, for GRD1 rows 9 to 11.
        to_sv = New String() {_subFormTwo.Kamoku10.Text, _subFormTwo.Kamoku11.Text, _subFormTwo.Kamoku12.Text}
        For ocn = 9 To 11
            rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
            ' Rebased by 9, so ocn 9 reads Kamoku10 and ocn 11 reads Kamoku12.
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(to_sv(ocn - 9), False)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("佘俛镠剉")), True)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("反筩鏎")), True)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望颕杲鋎")), True)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望颕鏓魌")), True)
            subNode = Nothing
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("貭姱鏓魌")), True)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("涌趸嘊褉")), True)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望昨杲鋎")), True)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("望昨鏓魌")), True)
            subNode = Nothing
            rowNode = Nothing
        Next
        ' A total element holding no grid data: the same transformed label text used by every
        ' later total element, followed by two literal "1" cells.
        totalNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("欥蕊嘊褉"), False)
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        totalNode = Nothing
        ' Second total element, read from GRD1 row 12, which none of the loops reads. It takes
        ' five of the eight columns the rows use. The first cell is written plainly, and each of
        ' the next four gets an attribute with value "0" before its text.
        totalNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(12, TextTransformer.TransformAndIntern("佘俛镠剉")), True)
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        ' Throughout this method, an attribute is always added to a cell element before its text
        ' is appended.
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(12, TextTransformer.TransformAndIntern("望颕鏓魌")), True)
        cellNode = Nothing
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(12, TextTransformer.TransformAndIntern("貭姱鏓魌")), True)
        cellNode = Nothing
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(12, TextTransformer.TransformAndIntern("涌趸嘊褉")), True)
        cellNode = Nothing
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(12, TextTransformer.TransformAndIntern("望昨鏓魌")), True)
        cellNode = Nothing
        totalNode = Nothing

        ' Fourth batch, Kamoku13 to Kamoku15, paired with GRD1 rows 13 to 15.
        to_sv = New String() {_subFormTwo.Kamoku13.Text, _subFormTwo.Kamoku14.Text, _subFormTwo.Kamoku15.Text}
        ' These rows use a shorter layout: the label plus four flat columns, with no sub-elements.
        For ocn = 13 To 15
            rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
            ' Rebased by 13, so ocn 13 reads Kamoku13 at to_sv(0).
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(to_sv(ocn - 13), False)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("佘俛镠剉")), True)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("反筩鏎")), True)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("貭姱鏓魌")), True)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(ocn, TextTransformer.TransformAndIntern("涌趸嘊褉")), True)
            rowNode = Nothing
        Next
        ' Same literal label-and-two-"1" total element as after rows 9 to 11.
        totalNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("欥蕊嘊褉"), False)
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        totalNode = Nothing
        ' Total element from GRD1 row 16. It takes only the last two columns of the row 13 to 15
        ' layout, both with the "0" attribute and no plain first cell.
        totalNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(16, TextTransformer.TransformAndIntern("貭姱鏓魌")), True)
        cellNode = Nothing
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.GRD1, C1TrueDBGrid).Item(16, TextTransformer.TransformAndIntern("涌趸嘊褉")), True)
        cellNode = Nothing
        totalNode = Nothing
        ' Second group in the same section, placed after the GRD1 total elements. It holds
        ' SecondaryGrid rows 0 to 2. Unlike elsewhere, its total elements go inside the group
        ' rather than after it.
        groupNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        For i_kmk1 = 0 To 2
            rowNode = groupNode.AppendElement(TextTransformer.TransformAndIntern(""))
            ' Each SecondaryGrid row has two cells: the label column, written with False, and one
            ' value column, written with True.
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.SecondaryGrid, C1TrueDBGrid).Item(i_kmk1, TextTransformer.TransformAndIntern("匹匄嘌")), False)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.SecondaryGrid, C1TrueDBGrid).Item(i_kmk1, TextTransformer.TransformAndIntern("釓饌")), True)
            rowNode = Nothing
        Next
        ' Literal total element with the shared label text and a single "1" cell, one fewer than
        ' the GRD1 ones, matching the two-cell rows.
        totalNode = groupNode.AppendElement(TextTransformer.TransformAndIntern(""))
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("欥蕊嘊褉"), False)
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        totalNode = Nothing
        ' SecondaryGrid row 3 is written as a bare cell appended directly to the group, with the
        ' "0" attribute, not wrapped in a total element.
        cellNode = groupNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.SecondaryGrid, C1TrueDBGrid).Item(3, TextTransformer.TransformAndIntern("釓饌")), True)
        cellNode = Nothing
        groupNode = Nothing
        sectionNode = Nothing
        ' Second section, built entirely from DetailGrid4 rows 0 to 14.
        sectionNode = rootNode.AppendElement(TextTransformer.TransformAndIntern(""))
        ' These four loops cover 0 to 2, 3 to 5, 6 to 10 and 11 to 13 with identical bodies.
        ' Together they emit rows 0 through 13 in order, each in the same layout. Editing one loop
        ' body affects only its range.
        For i_kmk2 = 0 To 2
            rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
            ' Row layout: the label column, then two sub-elements of two cells each. In each
            ' sub-element the first cell is written with False and the second with True, unlike
            ' the GRD1 rows, where every grid cell uses True.
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("匹匄嘌")), False)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望颕杲鋎")), False)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望颕鏓魌")), True)
            subNode = Nothing
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望昨杲鋎")), False)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望昨鏓魌")), True)
            subNode = Nothing
            rowNode = Nothing
        Next
        For i_kmk2 = 3 To 5
            rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("匹匄嘌")), False)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望颕杲鋎")), False)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望颕鏓魌")), True)
            subNode = Nothing
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望昨杲鋎")), False)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望昨鏓魌")), True)
            subNode = Nothing
            rowNode = Nothing
        Next
        For i_kmk2 = 6 To 10
            rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("匹匄嘌")), False)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望颕杲鋎")), False)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望颕鏓魌")), True)
            subNode = Nothing
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望昨杲鋎")), False)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望昨鏓魌")), True)
            subNode = Nothing
            rowNode = Nothing
        Next
        For i_kmk2 = 11 To 13
            rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("匹匄嘌")), False)
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望颕杲鋎")), False)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望颕鏓魌")), True)
            subNode = Nothing
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望昨杲鋎")), False)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(i_kmk2, TextTransformer.TransformAndIntern("望昨鏓魌")), True)
            subNode = Nothing
            rowNode = Nothing
        Next
        ' Literal total element with the shared label text and two "1" cells.
        totalNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("欥蕊嘊褉"), False)
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        totalNode = Nothing
        ' Total element from DetailGrid4 row 14, carrying only the second cell of each sub-element
        ' pair, each with the "0" attribute.
        totalNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(14, TextTransformer.TransformAndIntern("望颕鏓魌")), True)
        cellNode = Nothing
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid4, C1TrueDBGrid).Item(14, TextTransformer.TransformAndIntern("望昨鏓魌")), True)
        cellNode = Nothing
        totalNode = Nothing
        sectionNode = Nothing
        ' Third section from DetailGrid. Rows 0 to 2 share a loop, while rows 3 and 4 are written
        ' out separately because their layouts differ.
        sectionNode = rootNode.AppendElement(TextTransformer.TransformAndIntern(""))
        ' Per row, the pattern is: the label column, an optional column, a sub-element of three
        ' cells (the third with the "0" attribute), and a final column.
        For i_kmk3 = 0 To 2
            rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(i_kmk3, TextTransformer.TransformAndIntern("吏磱")), False)
            ' The optional column is written only if AppHelpers.ToDecimalOrDefault with fallback 0
            ' gives at least 1. A cell value of 2 adds the element, while 0 or 0.5 skips it. When
            ' skipped, the row has one fewer child and the sub-element moves up one position.
            If AppHelpers.ToDecimalOrDefault(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(i_kmk3, TextTransformer.TransformAndIntern("旧摱")), 0) >= 1 Then
                rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(i_kmk3, TextTransformer.TransformAndIntern("旧摱")), True)
            End If
            ' The sub-element is always present, whatever the optional column did.
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(i_kmk3, TextTransformer.TransformAndIntern("珼郐")), True)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(i_kmk3, TextTransformer.TransformAndIntern("珼獨")), True)
            cellNode = subNode.AppendElement(TextTransformer.TransformAndIntern(""))
            cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
            cellNode.AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(i_kmk3, TextTransformer.TransformAndIntern("吊謉")), True)
            cellNode = Nothing
            subNode = Nothing
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(i_kmk3, TextTransformer.TransformAndIntern("溔淊嶶像")), True)
            rowNode = Nothing
        Next
        ' Row 3 differs from rows 0 to 2 in two ways. Its label column is also gated by the
        ' at-least-1 test, and it is written with True instead of False. When both tests fail, the
        ' row begins directly with the sub-element.
        rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        If AppHelpers.ToDecimalOrDefault(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(3, TextTransformer.TransformAndIntern("吏磱")), 0) >= 1 Then
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(3, TextTransformer.TransformAndIntern("吏磱")), True)
        End If
        If AppHelpers.ToDecimalOrDefault(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(3, TextTransformer.TransformAndIntern("旧摱")), 0) >= 1 Then
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(3, TextTransformer.TransformAndIntern("旧摱")), True)
        End If
        subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
        subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(3, TextTransformer.TransformAndIntern("珼郐")), True)
        subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(3, TextTransformer.TransformAndIntern("珼獨")), True)
        cellNode = subNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(3, TextTransformer.TransformAndIntern("吊謉")), True)
        cellNode = Nothing
        subNode = Nothing
        rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(3, TextTransformer.TransformAndIntern("溔淊嶶像")), True)
        rowNode = Nothing
        ' Row 4 has no label column. Its optional column, every sub-element cell and the final
        ' cell all carry the "0" attribute.
        rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        ' Same at-least-1 gate as rows 0 to 3, applied to row 4's optional column.
        If AppHelpers.ToDecimalOrDefault(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("旧摱")), 0) >= 1 Then
            cellNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
            cellNode.AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("旧摱")), True)
            cellNode = Nothing
        End If
        subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode = subNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("珼郐")), True)
        cellNode = Nothing
        cellNode = subNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("珼獨")), True)
        cellNode = Nothing
        cellNode = subNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("吊謉")), True)
        cellNode = Nothing
        subNode = Nothing
        ' The final cell is appended to the row, after the sub-element closes.
        cellNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("溔淊嶶像")), True)
        cellNode = Nothing
        rowNode = Nothing
        sectionNode = Nothing
        ' Fourth section, from DetailGrid5 rows 0 to 3 plus total elements that use row 4.
        sectionNode = rootNode.AppendElement(TextTransformer.TransformAndIntern(""))
        For i_kmk4 = 0 To 3
            rowNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
            ' Two text columns written with False always lead the row. They are followed by two
            ' numeric columns, each gated separately by the at-least-1 test.
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("氍唌")), False)
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("綘曅")), False)
            ' Each gate tests only its own column. For example, if one column holds 0 and the
            ' other holds 5, only the second element is added, and it takes the slot right after
            ' the text columns.
            If AppHelpers.ToDecimalOrDefault(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("并鹣")), 0) >= 1 Then
                rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("并鹣")), True)
            End If
            If AppHelpers.ToDecimalOrDefault(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("朊摱")), 0) >= 1 Then
                rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("朊摱")), True)
            End If
            ' Sub-element of three cells, the third with the "0" attribute, followed by one final
            ' column on the row.
            subNode = rowNode.AppendElement(TextTransformer.TransformAndIntern(""))
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("絤撘")), True)
            subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("賜伏")), True)
            cellNode = subNode.AppendElement(TextTransformer.TransformAndIntern(""))
            cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
            cellNode.AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("吊謉")), True)
            cellNode = Nothing
            subNode = Nothing
            rowNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(i_kmk4, TextTransformer.TransformAndIntern("溔淊嶶像")), True)
            rowNode = Nothing
        Next
        ' Literal total element shaped like the rows: the shared label text and a "1" cell, then a
        ' sub-element of three "1" cells, then one more "1" cell.
        totalNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("欥蕊嘊褉"), False)
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        subNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        subNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        subNode = Nothing
        totalNode.AppendElement(TextTransformer.TransformAndIntern("")).AppendText(TextTransformer.TransformAndIntern("1"), False)
        totalNode = Nothing
        ' Total element from DetailGrid5 row 4. Unlike rows 0 to 3, its first value cell is
        ' written without the at-least-1 test. It is followed by a three-cell sub-element and a
        ' final cell, all with the "0" attribute.
        totalNode = sectionNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("朊摱")), True)
        cellNode = Nothing
        subNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode = subNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("絤撘")), True)
        cellNode = Nothing
        cellNode = subNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("賜伏")), True)
        cellNode = Nothing
        cellNode = subNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("吊謉")), True)
        cellNode = Nothing
        subNode = Nothing
        cellNode = totalNode.AppendElement(TextTransformer.TransformAndIntern(""))
        cellNode.AddAttribute(TextTransformer.TransformAndIntern(""), TextTransformer.TransformAndIntern("0"))
        cellNode.AppendText(CType(_subFormTwo.DetailGrid5, C1TrueDBGrid).Item(4, TextTransformer.TransformAndIntern("溔淊嶶像")), True)
        cellNode = Nothing
        totalNode = Nothing
        sectionNode = Nothing
        ' The finished tree remains reachable through parentNode, which the caller still holds.
        rootNode = Nothing
    End Sub

End Class
