' The control library (002_UserControl) as the forms use it: myTextBox's numeric and date modes and
' its focus matrix, myLabel's display formats and margins, myButton's colours, myComboBox's auto-complete and
' myC1TrueDBGrid's Delete key on the grid stand-in, and myTabControl's Enter key inside a nested container.
Public Class ControlTests

    ''' <summary>
    ''' Exposes the protected OnKeyPress, OnKeyDown and OnValidating handlers, so a test can drive
    ''' the box as typing, key presses and loss of focus would.
    ''' </summary>
    Private Class TestTextBox
        Inherits UserControl.myTextBox
        ''' <summary>
        ''' Returns e.Handled, so True means the box refused the character and False means it let it
        ''' through.
        ''' </summary>
        Public Function Press(ByVal c As Char) As Boolean
            Dim e As New KeyPressEventArgs(c)
            OnKeyPress(e)
            Return e.Handled
        End Function
        Public Sub PressKey(ByVal k As Keys)
            OnKeyDown(New KeyEventArgs(k))
        End Sub
        ''' <summary>
        ''' True when validation did not cancel, that is, when the text was accepted.
        ''' </summary>
        Public Function Validate() As Boolean
            Dim e As New System.ComponentModel.CancelEventArgs()
            OnValidating(e)
            Return Not e.Cancel
        End Function
    End Class

    <Fact>
    Public Sub TextBox_NumericModeFormatsValueAndRefusesLetters()
        Dim tb As New TestTextBox()
        ' With FormatN set, Text shows the grouped form while Value still reads back the plain
        ' number, so 1234567 is shown as "1,234,567".
        tb.FormatN = "#,##0"
        tb.Value = 1234567D
        Assert.Equal("1,234,567", tb.Text)
        Assert.Equal(1234567D, tb.Value)
        ' In numeric mode a letter is swallowed (Handled is True) and a digit passes through.
        Assert.True(tb.Press("a"c))
        Assert.False(tb.Press("5"c))
        ' A string with a trailing "$" is read back as 0.12; the test pins this result exactly as
        ' the box gives it.
        tb.Value = "12$"
        Assert.Equal(0.12D, tb.Value)
    End Sub

    <Fact>
    Public Sub TextBox_DateModeValidatesTypedTextIntoADate()
        Dim tb As New TestTextBox()
        tb.FormatD = "yyyy/MM/dd"
        ' AndAlso runs the second press only when "/" was let through, so this one assertion needs
        ' "/" accepted and "x" refused in date mode.
        Assert.True(tb.Press("/"c) = False AndAlso tb.Press("x"c))
        tb.Value = "2024/1/5"
        ' Validation parses the loosely typed "2024/1/5" and rewrites it in FormatD, padding the
        ' month and the day, and Value becomes a Date.
        Assert.True(tb.Validate())
        Assert.Equal("2024/01/05", tb.Text)
        Assert.Equal(New Date(2024, 1, 5), tb.Value)
    End Sub

    <Fact>
    Public Sub TextBox_EnterMovesAlongTheFocusMatrixPastDisabledControls()
        Using f As New Form()
            Dim tb1 As New TestTextBox(), tb2 As New TestTextBox(), tb3 As New TestTextBox(), after As New TextBox()
            tb2.Enabled = False
            f.Controls.AddRange(New Control() {tb1, tb2, tb3, after})
            ' The form must be shown, because a control that is not visible and has no handle
            ' cannot take focus, and every Focused check here would then fail.
            f.Show()
            ' A single matrix row of three boxes, with the control that follows the matrix as the
            ' last argument.
            UserControl.myTextBox.SetFocusMatrixes(New Control(,) {{tb1, tb2, tb3}}, Nothing, after)
            tb1.Focus()
            ' tb2 is disabled, so Enter from tb1 skips it and lands on tb3.
            tb1.PressKey(Keys.Enter)
            Assert.True(tb3.Focused)
            ' Enter on the last box of the matrix leaves it for the control passed after it.
            tb3.PressKey(Keys.Enter)
            Assert.True(after.Focused)
        End Using
    End Sub

    <Fact>
    Public Sub Label_ShowsValueInItsNumberOrDateFormat()
        Dim lb As New UserControl.myLabel()
        lb.FormatN = "#,##0"
        ' A numeric string is formatted too: "2500" shows as "2,500".
        lb.Value = "2500"
        Assert.Equal("2,500", lb.Text)
        lb.FormatD = "yyyy/MM/dd"
        ' With FormatD set as well, a Date value is shown in the date format.
        lb.Value = New Date(2023, 3, 1)
        Assert.Equal("2023/03/01", lb.Text)
        ' An empty value clears the text instead of being formatted.
        lb.Value = ""
        Assert.Equal("", lb.Text)
    End Sub

    <Fact>
    Public Sub Label_MarginsPropertyConvertsToAndFromItsText()
        ' Reaches the TypeConverter attached to the Margins property, the one the designer uses to
        ' turn the value into text and back.
        Dim margins = System.ComponentModel.TypeDescriptor.GetProperties(GetType(UserControl.myLabel))("Margins")
        Assert.Equal("1,2,3,4", margins.Converter.ConvertToInvariantString(New UserControl.myLabel.clsMargins(1, 2, 3, 4)))
        ' The text lists the four numbers in the order of the constructor, so the fourth one, 8,
        ' becomes Bottom.
        Assert.Equal(8, CType(margins.Converter.ConvertFromInvariantString("5,6,7,8"), UserControl.myLabel.clsMargins).Bottom)
    End Sub

    Private Class TestButton
        Inherits UserControl.myButton
        ''' <summary>
        ''' Runs the check between OnEnter and OnLeave, so it sees the colours the button has while
        ''' it holds focus.
        ''' </summary>
        Public Sub EnterAndLeave(ByVal check As Action)
            OnEnter(EventArgs.Empty)
            check()
            OnLeave(EventArgs.Empty)
        End Sub
    End Class

    <Fact>
    Public Sub Button_ColorTypeSetsColoursOnEnterAndResetsThemOnLeave()
        Dim bt As New TestButton()
        bt.ColorType = UserControl.myButton.GEnm_btnColorType.red
        ' The red type sets ForeColor to pure red on enter.
        bt.EnterAndLeave(Sub() Assert.Equal(Color.FromArgb(255, 0, 0), bt.ForeColor))
        bt.ColorType = UserControl.myButton.GEnm_btnColorType.DARK
        bt.EnterAndLeave(Sub() Assert.Equal(Color.FromArgb(64, 64, 64), bt.BackColor))
        ' After leave, BackColor is back at the Windows Forms default, so the DARK colour is held
        ' only while focused.
        Assert.Equal(Control.DefaultBackColor, bt.BackColor)
        Dim clicked As Boolean
        ' ClickEvent is the button's own event; PerformClick must raise it.
        AddHandler bt.ClickEvent, Sub() clicked = True
        bt.PerformClick()
        Assert.True(clicked)
    End Sub

    <Fact>
    Public Sub Button_NewUiFlagKeepsTheColourItIsAddedTo()
        Dim bt As New TestButton()
        ' NEW_UI is a flag combined with Or, and the blue colour it is combined with still
        ' applies.
        bt.ColorType = UserControl.myButton.GEnm_btnColorType.BLUE Or UserControl.myButton.GEnm_btnColorType.NEW_UI
        bt.EnterAndLeave(Sub() Assert.Equal(Color.FromArgb(0, 0, 255), bt.ForeColor))
    End Sub

    Private Class TestComboBox
        Inherits UserControl.myComboBox
        ''' <summary>
        ''' Raises OnKeyUp, where the auto-complete runs once the typed key is already in Text.
        ''' </summary>
        Public Sub Release(ByVal k As Keys)
            OnKeyUp(New KeyEventArgs(k))
        End Sub
    End Class

    <Fact>
    Public Sub ComboBox_AutoCompleteSelectsTheFirstItemStartingWithTheTypedText()
        Using f As New Form()
            Dim cb As New TestComboBox()
            f.Controls.Add(cb)
            f.Show()
            cb.Items.AddRange(New Object() {"apple", "banana", "bandana"})
            cb.myAutoComplete = True
            ' The caret sits after the three typed characters, so only "ban" counts as typed.
            cb.Text = "ban"
            cb.SelectionStart = 3
            cb.Release(Keys.N)
            ' "banana" (index 1) is the first item starting with "ban", ahead of "bandana"; the
            ' untyped rest, "ana", is left selected so the next keystroke replaces it.
            Assert.Equal(1, cb.SelectedIndex)
            Assert.Equal("ana", cb.SelectedText)
        End Using
    End Sub

    Private Class TestTabControl
        Inherits UserControl.myTabControl
        Public Sub PressKey(ByVal k As Keys)
            OnKeyDown(New KeyEventArgs(k))
        End Sub
    End Class

    <Fact>
    Public Sub TabControl_EnterMovesToTheNextControlInsideItsNestedContainer()
        Using f As New Form()
            ' A plain UserControl holds both the tab control and inBox, so Enter has to move
            ' within that nested container and not out to the form's outside box.
            Dim box As New System.Windows.Forms.UserControl(), tab As New TestTabControl(), inBox As New TextBox(), outside As New TextBox()
            box.Controls.AddRange(New Control() {tab, inBox})
            f.Controls.AddRange(New Control() {box, outside})
            f.Show()
            tab.Focus()
            tab.PressKey(Keys.Enter)
            Assert.True(inBox.Focused)
        End Using
    End Sub

    Private Class TestGrid
        Inherits UserControl.myC1TrueDBGrid
        Public Sub PressKey(ByVal k As Keys)
            OnKeyDown(New KeyEventArgs(k))
        End Sub
    End Class

    <Fact>
    Public Sub Grid_DeleteKeyEmptiesTheCurrentCellThroughAnEdit()
        Dim dt As New DataTable()
        dt.Columns.Add("code", GetType(Integer))
        dt.Columns.Add("name", GetType(String))
        dt.Rows.Add(1, "cash")
        dt.Rows.Add(2, "bank")
        Using f As New Form()
            Dim grid As New TestGrid()
            f.Controls.Add(grid)
            grid.SetDataBinding(dt, "")
            Dim edits As Integer, updated As Integer = -1
            ' Counts edits begun and records the column index of the last finished update.
            AddHandler grid.BeforeColEdit, Sub(s, e) edits += 1
            AddHandler grid.AfterColUpdate, Sub(s, e) updated = e.ColIndex
            ' Row 1, column 1 is the "bank" name cell.
            grid.Row = 1
            grid.Col = 1
            ' Delete does not write the cell directly: it opens an edit, which is still active
            ' afterwards.
            grid.PressKey(Keys.Delete)
            Assert.True(grid.EditActive)
            ' Ending the edit commits it, which raises AfterColUpdate for column 1 and stores
            ' DBNull in that cell only.
            grid.EditActive = False
            Assert.Equal(1, edits)
            Assert.Equal(1, updated)
            Assert.True(IsDBNull(dt.Rows(1)("name")))
            Assert.Equal("cash", dt.Rows(0)("name"))
        End Using
    End Sub

    <Fact>
    Public Sub Grid_CellImeModeIsTheGridsOwnUntilAColumnIsGivenOne()
        Dim dt As New DataTable()
        dt.Columns.Add("code", GetType(Integer))
        dt.Columns.Add("name", GetType(String))
        Using grid As New TestGrid()
            grid.SetDataBinding(dt, "")
            ' While no column has an IME mode of its own, CellImeMode reports the grid's.
            grid.ImeMode = ImeMode.Off
            Assert.Equal(ImeMode.Off, grid.CellImeMode("name"))
            ' Set by the column name and read by index 1, the same column, so both overloads
            ' address one per-column setting.
            grid.CellImeMode("name") = ImeMode.Hiragana
            Assert.Equal(ImeMode.Hiragana, grid.CellImeMode(1))
        End Using
    End Sub

End Class
