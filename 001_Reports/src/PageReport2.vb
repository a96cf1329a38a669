' Fills the detail section's cells each time it is formatted: one cell gets an era label for the
' year 2016, and the rest copy the current text of controls on ownerForm.
Partial Public Class PageReport2

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The era name and era year both come from AppHelpers for the fixed year 2016, joined by a
        ' transformed separator.
        Dim eraText As String = AppHelpers.GetJapaneseEraName(2016) & TextTransformer.TransformAndIntern("!") & AppHelpers.GetJapaneseEraYear(2016)
        Me.F22_Cell.Text = TextTransformer.TransformAndIntern(")") & eraText & TextTransformer.TransformAndIntern("$彷倄̨")
        ' ownerForm must be set before the detail formats, or these reads fail.
        With Me.ownerForm
            Me.F43_Cell.Text = .ThirdLabel2.Text
            Me.F51_Cell.Text = .FourthLabel2.Text
            Me.F46_Cell.Text = .Row03TitleLabel.Text
            Me.F59_Cell.Text = .LabelBThree.Text
            Me.F60_Cell.Text = .LabelCThree.Text
            Me.F47_Cell.Text = .SecondLabel2.Text
            Me.F48_Cell.Text = .FirstTextBox2.Text
            Me.F49_Cell.Text = .LabelTwelveA.Text
            Me.F61_Cell.Text = .Page3Row12B.Text
            Me.F62_Cell.Text = .Page3Row12C.Text
            Me.F50_Cell.Text = .LabelThirteenA.Text
            Me.F63_Cell.Text = .LabelBThirteen.Text
            Me.F64_Cell.Text = .LabelCThirteen.Text
            ' F35 and F90 read the same controls as F63 and F64, so each pair shows identical
            ' text.
            Me.F35_Cell.Text = .LabelBThirteen.Text
            Me.F90_Cell.Text = .LabelCThirteen.Text
            Me.F92_Cell.Text = .LabelFourteen.Text
            Me.F93_Cell.Text = .LabelFifteen.Text
            Me.F94_Cell.Text = .LabelSixteen.Text
        End With
    End Sub

End Class
