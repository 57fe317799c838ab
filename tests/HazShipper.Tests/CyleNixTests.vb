Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports CyleNix

Public Class CyleNixTests

    ' Types a key into the inner box the way Windows Forms does, through its KeyPress event.
    Private Shared Function Press(ByVal v_ctlInner As Control, ByVal v_chrKey As Char) As KeyPressEventArgs
        ' OnKeyPress is protected, so it is called through reflection to run the control's
        ' handlers as for a real key. The arguments are returned so a test can read Handled.
        Dim e As New KeyPressEventArgs(v_chrKey)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v_ctlInner, New Object() {e})
        Return e
    End Function

    <Fact>
    Public Sub TextBox_CaseMaskAndFill()
        Dim txtProper As New ctlTextBox
        txtProper.CaseStyle = ctlTextBox.CaseStyleType.ProperCase
        txtProper.Text = "the old mcdonald of york"
        ' Words are capitalised, mc names get an inner capital, and "of" stays lower.
        Assert.Equal("The Old McDonald of York", txtProper.Text)

        Dim txtMask As New ctlTextBox
        ' Digits fill the # slots and the caret skips the literal /. The letter x is refused, and
        ' the unfilled slot shows as a space.
        txtMask.Mask = "##/##"
        txtMask.UseFillChar = True
        For Each chrKey As Char In "12x3"
            ' Keys go to the inner box, the ctlTextBox's first child control.
            Press(txtMask.Controls(0), chrKey)
        Next
        Assert.Equal("12/3 ", txtMask.TextRaw)

        Dim txtDigits As New ctlTextBox
        txtDigits.Mask = "##/##"
        txtDigits.UseFillChar = True
        For Each chrKey As Char In "1m2n3"
            Press(txtDigits.Controls(0), chrKey)
        Next
        Assert.Equal("12/3 ", txtDigits.TextRaw)

        Dim txtFill As New ctlTextBox
        txtFill.MaxLength = 5
        txtFill.UseFillChar = True
        ' Handled is True because the control puts the key in itself. With MaxLength 5, TextRaw is
        ' padded with underscores to five characters while Text drops the padding.
        Assert.True(Press(txtFill.Controls(0), "a"c).Handled)
        Assert.Equal("a____", txtFill.TextRaw)
        Assert.Equal("a", txtFill.Text)

        ' The inner clsTextBox: a period is a key, not Delete.
        Dim clsMask As New clsTextBox
        ' A * slot takes any character, so the period goes in as text.
        clsMask.Mask = "***"
        For Each chrKey As Char In "1.2"
            Press(clsMask, chrKey)
        Next
        Assert.Equal("1.2", clsMask.TextRaw)
        clsMask.Mask = "##/##"
        For Each chrKey As Char In "1m2n-"
            Press(clsMask, chrKey)
        Next
        ' The - went into a # slot while the letters m and n were refused.
        Assert.Equal("12/- ", clsMask.TextRaw)
        clsMask.SelectionStart = 0
        ' Delete at the caret blanks that slot to a space instead of shifting the rest left: "12/-
        ' " becomes " 2/- ".
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(clsMask, New Object() {New KeyEventArgs(Keys.Delete)})
        Assert.Equal(" 2/- ", clsMask.TextRaw)

        ' A space after a short word in mid-text lowers it and leaves the caret where it was.
        Dim clsProper As New clsTextBox
        clsProper.CaseStyle = clsTextBox.CaseStyleType.ProperCase
        CType(clsProper, TextBox).Text = "The Cat Of Dog"
        ' Position 10 is just after "Of" ("The Cat Of" is ten characters).
        clsProper.SelectionStart = 10
        Press(clsProper, " "c)
        ' The length is unchanged, with only "Of" lowered to "of".
        Assert.Equal("The Cat of Dog", clsProper.TextRaw)
        Assert.Equal(10, clsProper.SelectionStart)

        ' Focus in and out keeps a right alignment.
        Dim clsRight As New clsTextBox
        clsRight.Alignment = HorizontalAlignment.Right
        ' Raises the focus events through reflection, as Windows Forms would on entering and
        ' leaving the box.
        For Each strEvent As String In {"OnGotFocus", "OnLostFocus"}
            GetType(Control).GetMethod(strEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(clsRight, New Object() {EventArgs.Empty})
        Next
        Assert.Equal(HorizontalAlignment.Right, clsRight.Alignment)
    End Sub

    <Fact>
    Public Sub DoubleBox_DecimalsSpinAndBounds()
        Dim dblMoney As New ctlDoubleBox
        dblMoney.MoneyFormat = True
        dblMoney.Value = 3.1
        ' MoneyFormat shows two decimals, so 3.1 becomes 3.10.
        Assert.Equal("3.10", dblMoney.Text)

        ' A percent box without decimals keeps one "%" when focus leaves it.
        Dim dblPercent As New ctlDoubleBox
        dblPercent.CustomFormat = "PERCENT"
        dblPercent.Value = 12
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dblPercent.Controls.OfType(Of TextBox)().First(), New Object() {EventArgs.Empty})
        ' Focus leaves the inner TextBox, and the text then carries exactly one percent sign.
        Assert.Equal("12%", dblPercent.Text)

        Dim dblBox As New ctlDoubleBox
        dblBox.Value = 3.14
        Dim txtInner As TextBox = dblBox.Controls.OfType(Of TextBox)().First()
        ' The text is "3.14", so caret 4 is after the second decimal. There the control handles
        ' the key itself, while at caret 0 it leaves the key to the inner box.
        txtInner.SelectionStart = 4
        Assert.True(Press(txtInner, "5"c).Handled)
        txtInner.SelectionStart = 0
        Assert.False(Press(txtInner, "5"c).Handled)

        ' Once bounds are set, values outside them are clamped: 25 gives 10 and -3 gives 1.
        dblBox.Spin = clsControls.SpinType.Right_Spin
        dblBox.MinValue = 1
        dblBox.MaxValue = 10
        dblBox.Value = 25
        Assert.Equal(10.0, dblBox.Value)
        dblBox.Value = -3
        Assert.Equal(1.0, dblBox.Value)
    End Sub

    <Fact>
    Public Sub DateBox_ParsesAndFormatsTime()
        Dim objCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' Pins the culture so the date text is month/day/year, and the Finally restores the
        ' culture.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Try
            Dim dteBox As New ctlDateBox
            Dim dteValue As New Date(2023, 12, 25, 14, 30, 0)
            dteBox.ShowCentury = True
            dteBox.ShowTime = True
            dteBox.HourFormat = ctlDateBox.HourFormatType.Format24Hour
            dteBox.Value = dteValue
            ' Date and time are separated by two spaces, with the time in 24-hour form.
            Assert.Equal("12/25/2023  14:30", dteBox.Text)
            Assert.Equal(dteValue, dteBox.Value)

            dteBox.HourFormat = ctlDateBox.HourFormatType.Format12Hour
            dteBox.Value = dteValue
            ' In 12-hour form the marker is the single letter P, and the Value still round-trips.
            Assert.Equal("12/25/2023  02:30 P", dteBox.Text)
            Assert.Equal(dteValue, dteBox.Value)

            ' Text that does not parse leaves Value unchanged.
            dteBox.Text = "not a date"
            Assert.Equal(dteValue, dteBox.Value)

            ' Up on the minute part, with no step set by the host, moves one minute.
            dteBox.Value = dteValue
            ' In "12/25/2023  02:30 P", index 15 is the first minute digit, so Up adds one minute,
            ' giving 14:31.
            dteBox.SelStart = 15
            ' The key goes to the text box inside the date box's txtTextBox control.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dteBox.Controls("txtTextBox").Controls(0), New Object() {New KeyEventArgs(Keys.Up)})
            Assert.Equal(dteValue.AddMinutes(1), dteBox.Value)

            ' A with the month selected sets the marker and leaves the month alone.
            dteBox.SelStart = 0
            ' With the month selected, A switches the marker only, so 14:31 becomes 02:31 AM on
            ' the same date.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dteBox.Controls("txtTextBox").Controls(0), New Object() {New KeyEventArgs(Keys.A)})
            Assert.Equal("12/25/2023  02:31 A", dteBox.Text)
        Finally
            Thread.CurrentThread.CurrentCulture = objCulture
        End Try
    End Sub

    <Fact>
    Public Sub ComboBox_BoundValueAndItemData()
        Dim cboBox As New ctlComboBox
        cboBox.ColDelim = "|"
        ' The | delimiter splits each item, and column 1, the number, is the value.
        cboBox.ValueCol = 1
        cboBox.AddItem("Ground|14")
        ' NewIndex is the index of the item just added, so each item gets its own ItemData.
        cboBox.ItemData(cboBox.NewIndex) = 30
        cboBox.AddItem("Air|5")
        cboBox.ItemData(cboBox.NewIndex) = 50

        ' Setting the number finds "Air" at index 1, and Value reads back as the string "5".
        cboBox.Value = 5
        Assert.Equal(1, cboBox.ListIndex)
        Assert.Equal("Air", cboBox.Text)
        Assert.Equal(50, cboBox.ItemData(cboBox.ListIndex))
        Assert.Equal("5", cboBox.Value)

        ' With the True argument the match is made on the shown text instead, so "Ground" selects
        ' index 0.
        cboBox.Value(True) = "Ground"
        Assert.Equal("14", cboBox.Value)
        Assert.Equal(30, cboBox.ItemData(cboBox.ListIndex))

        ' A value that matches nothing clears the selection to -1 and Value to "".
        cboBox.Value = 99
        Assert.Equal(-1, cboBox.ListIndex)
        Assert.Equal("", cboBox.Value)
    End Sub

    <Fact>
    Public Sub ComboBox_HiddenKeyColumnShowsTheNextColumn()
        Dim cboBox As New ctlComboBox
        cboBox.Cols = 2
        cboBox.ColDelim = "|"
        ' A width of 1 hides the key column, so Text shows column 1 while Value still reads column
        ' 0.
        cboBox.ColWidth(0) = 1
        cboBox.ColWidth(1) = 233
        cboBox.AddItem("17|Benzoyl peroxide")
        cboBox.AddItem("18|Cumyl hydroperoxide")
        ' ValueCol is set after the items are added and still applies to them.
        cboBox.ValueCol = 0

        cboBox.Value = 18
        Assert.Equal("Cumyl hydroperoxide", cboBox.Text)
        Assert.Equal("18", cboBox.Value)
    End Sub
End Class
