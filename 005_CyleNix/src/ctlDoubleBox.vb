''' <summary>
''' A numeric entry control built from two child boxes of the same size: a text box shown when Spin
''' is No_Spin, and a numeric up-down shown with its arrows on the left or right. Shared settings
''' such as colors, font, border, enabled, read-only, cursor, tooltip and context menu are applied
''' to both boxes. Keys typed into the text box pass through CheckDouble, which allows digits, one
''' decimal separator and a minus that flips the sign of the current number. Value reads from
''' whichever box is active and writes to both, formatting the text by MoneyFormat, DecimalPlaces
''' and CustomFormat. Child events are re-raised with UniqueID first, and leaving the text box or
''' changing the spinner clamps to MinValue..MaxValue.
''' </summary>
Public Class ctlDoubleBox
    ''' <summary>
    ''' Decimal separator used by CheckDouble and by the Value getter, which keeps this character
    ''' while stripping other punctuation and, when it is ".", parses with Val rather than CDbl.
    ''' </summary>
    Private m_strDecimal = "."
    ''' <summary>
    ''' Set by Enter on either box and cleared by the next Click, so only the first click after
    ''' entering selects the number.
    ''' </summary>
    Private m_blnEnterCell As Boolean = False
    ''' <summary>
    ''' Change event raised when changing value
    ''' </summary>
    Public Event Change(ByVal UniqueID)
    ''' <summary>
    ''' Click event raised when clicking on control
    ''' </summary>
    Public Event Click(ByVal UniqueID)
    ''' <summary>
    ''' DblClick event raised when double clicking on control
    ''' </summary>
    Public Event DblClick(ByVal UniqueID)
    ''' <summary>
    ''' Gotfocus event raised when control gets focus
    ''' </summary>
    Public Event GotFocus(ByVal UniqueID)
    ''' <summary>
    ''' KeyDown event raised when key is pressed on control
    ''' </summary>
    Public Event KeyDown(ByVal UniqueID As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
    ''' <summary>
    ''' KeyPress event raised when a character key is pressed on control
    ''' </summary>
    Public Event KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
    ''' <summary>
    ''' KeyUp event raised when key is released on control
    ''' </summary>
    Public Event KeyUp(ByVal UniqueID As Object, ByVal KeyCode As Integer, ByVal Shift As Integer)
    ''' <summary>
    ''' MouseDown event raised when mouse button is pressed while pointer hovers the control
    ''' </summary>
    Public Event MouseDown(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    ''' <summary>
    ''' MouseMove event raised when mouse pointer hovers the control
    ''' </summary>
    Public Event MouseMove(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    ''' <summary>
    ''' MouseUp event raised when mouse button is released while pointer hovers the control
    ''' </summary>
    Public Event MouseUp(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    ''' <summary>
    ''' ValueChanged event raised when the control value is changed
    ''' </summary>
    Public Event ValueChanged(ByVal UniqueID)
    ''' <summary>
    ''' OnDataChanged event raised when the text or value is changed
    ''' </summary>
    Public Event OnDataChanged()
    ''' <summary>
    ''' The tag that is associated with this control
    ''' </summary>
    Public UniqueID
    ''' <summary>
    ''' User defined format string
    ''' </summary>
    Dim m_strCustomFormat As String
    ''' <summary>
    ''' Resize Control Method.
    ''' </summary>
    Private Sub ResizeBox()
        ' Both children fill the whole control, and the Spin setter decides which one is visible.
        txtNumericBox.SetBounds(0, 0, Width, Height)
        txtTextBox.SetBounds(0, 0, Width, Height)
        ' If the numeric box ends up taller than asked, the control grows to match. Setting Height
        ' raises Resize, which runs this method once more, and that second pass changes nothing.
        If Height < txtNumericBox.Height Then Height = txtNumericBox.Height
    End Sub
    ''' <summary>
    ''' AssignCustomFormat
    ''' Re-format value into textbox if custom format is used
    ''' </summary>
    Private Sub AssignCustomFormat()
        Dim y As Double
        ' Does nothing when CustomFormat is empty or only spaces, so callers can run it after
        ' their own formatting.
        If Len(Trim(CustomFormat)) > 0 Then
            ' Read through the Value getter before the text is replaced, because in No_Spin mode
            ' that getter parses the current text.
            y = Value
            ' "PERCENT" in any case, or any "%" in the format, selects percent. The value is not
            ' multiplied by 100; "%" is only appended. For example, 12.5 with 1 place shows
            ' "12.5%". With 0 places the existing text is kept, less any "%" it already has, and
            ' gets one "%".
            If UCase(CustomFormat) = "PERCENT" Or InStr(CustomFormat, "%") > 0 Then
                If Me.txtNumericBox.DecimalPlaces > 0 Then
                    Me.txtTextBox.Text = Format(Value, "0." & StrDup(Me.txtNumericBox.DecimalPlaces, "0") & "#####")
                End If
                Me.txtTextBox.Text = Replace(Me.txtTextBox.Text, "%", "") & "%"
            Else
                ' Any other format goes straight to Format; for example "#,##0.00" turns 1234.5
                ' into "1,234.50" under a culture that uses "." and ",".
                Me.txtTextBox.Text = Format(y, CustomFormat)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters one key for the text box. KeyPress calls it with a character and KeyCode 0, and
    ''' KeyDown calls it with a key code and KeyAscii 0. A rejected key returns 0, because both
    ''' values are zeroed. An accepted key returns the KeyCode if it is nonzero, and otherwise the
    ''' KeyAscii.
    ''' </summary>
    Private Function CheckDouble(ByVal KeyAscii As Integer, ByVal KeyCode As Integer) As Integer

        'if you want to prompt the user for out of bounds values
        'catch them here and return KeyCode = 0 and KeyAscii = 0
        Dim y As Integer
        Dim z As Integer
        Dim l As Integer
        ' Accepted: digits 48 to 57, "-" (45), the numpad Subtract key, the separator character,
        ' and numpad Decimal when the separator is ".". Everything else goes to the final ElseIf.
        If (((KeyAscii >= 48 And KeyAscii <= 57) Or (KeyAscii = 45) Or KeyCode = Keys.Subtract) Or (KeyAscii = Asc(m_strDecimal) Or (KeyCode = Keys.Decimal And m_strDecimal = "."))) Then
            If KeyAscii = 46 Or KeyCode = Asc(m_strDecimal) Then
                ' A second separator is refused; with "1.5" already typed, another "." is zeroed.
                If InStr(txtTextBox.Text, m_strDecimal) > 0 Or (txtNumericBox.DecimalPlaces = 0 And txtNumericBox.DecimalPlaces > 0) Then
                    KeyAscii = 0
                    KeyCode = 0
                End If
            ElseIf KeyAscii = 45 Or KeyCode = Keys.Subtract Then
                ' When the whole trimmed text is selected, minus replaces it, so typing minus over
                ' a selected "12" clears the box before the sign is applied.
                If Len(Trim(txtTextBox.Text)) = txtTextBox.SelectionLength Then txtTextBox.Text = ""
                If Len(Trim(txtTextBox.Text)) > 0 And NC(txtTextBox.Text) <> 0 Then
                    ' Setting Text resets the caret, so the position is saved first. It is moved
                    ' by one in a direction chosen by the sign test.
                    l = Max(txtTextBox.SelectionStart + IIf(NC(txtTextBox.Text) > 0, 1, -1), 0)
                    ' The sign is flipped on the whole number rather than a "-" being inserted at
                    ' the caret. "12.5" becomes "-12.5" and "-3" becomes "3". Going through a
                    ' Double also drops trailing zeros, so "2.50" becomes "-2.5".
                    txtTextBox.Text = Trim(CDbl(txtTextBox.Text) * -1)
                    txtTextBox.SelectionStart = l
                Else
                    ' With empty or zero text the box becomes just "-", with the caret after it,
                    ' ready for digits.
                    txtTextBox.Text = "-"
                    txtTextBox.SelectionStart = 1
                End If
                ' Minus is always consumed here because the text has already been rewritten. The
                ' KeyPress handler separately tells listeners that "-" was pressed.
                KeyAscii = 0
                KeyCode = 0
            End If
            If (KeyAscii >= 48 And KeyAscii <= 57) And (txtNumericBox.DecimalPlaces > 0 Or txtNumericBox.DecimalPlaces > 0) Then
                ' y becomes the zero-based position of the separator, or the text length if there
                ' is none. z counts the characters after the separator, or stays -1 when there is
                ' no separator.
                y = InStr(txtTextBox.Text, m_strDecimal) - 1
                z = -1
                If y = -1 Then
                    y = Len(txtTextBox.Text)
                Else
                    z = Len(txtTextBox.Text) - InStr(txtTextBox.Text, m_strDecimal)
                End If
                ' The limit applies only when the caret is at or after the separator, so the
                ' integer part is unbounded. Example: "3.14" with DecimalPlaces 2 gives InStr 2
                ' and z = 4 - 2 = 2. With the caret at 4, z + 1 = 3 > 2, so the digit is refused;
                ' with the caret at 1 it is accepted.
                If z > -1 And txtTextBox.SelectionStart >= InStr(txtTextBox.Text, m_strDecimal) Then
                    If (z + 1) > txtNumericBox.DecimalPlaces Then
                        KeyAscii = 0
                        KeyCode = 0
                    End If
                End If
            ElseIf KeyAscii = 46 Or KeyCode = Asc(m_strDecimal) Then
                If InStr(txtTextBox.Text, m_strDecimal) > 0 Then
                    KeyAscii = 0
                    KeyCode = 0
                End If
            End If
        ElseIf KeyCode <> 46 And KeyAscii <> 8 Then
            KeyAscii = 0
            KeyCode = 0
        End If
        ' Because a rejection zeroes both values, this returns 0 for any refused key.
        Return IIf(KeyCode = 0, KeyAscii, KeyCode)
    End Function

    ''' <summary>
    ''' Shadows the inherited property: setting it colors both children, and reading it reports the
    ''' numeric box.
    ''' </summary>
    Public Shadows Property BackColor() As System.Drawing.Color
        Get
            Return Me.txtNumericBox.BackColor
        End Get

        Set(ByVal value As System.Drawing.Color)
            Me.txtNumericBox.BackColor = value
            Me.txtTextBox.BackColor = value
        End Set
    End Property
    ''' <summary>
    ''' Works on the text box's selection only, whatever Spin is.
    ''' </summary>
    Public Property SelText() As String
        Get
            Return txtTextBox.SelectedText
        End Get
        Set(ByVal value As String)
            txtTextBox.SelectedText = value
        End Set
    End Property
    Public Property BorderStyle() As System.Windows.Forms.BorderStyle
        Get
            Return Me.txtNumericBox.BorderStyle
        End Get
        Set(ByVal value As System.Windows.Forms.BorderStyle)
            Me.txtNumericBox.BorderStyle = value
            Me.txtTextBox.BorderStyle = value
        End Set
    End Property
    ''' <summary>
    ''' ContextMenuStrip
    ''' </summary>
    Public Overloads Property ContextMenuStrip As System.Windows.Forms.ContextMenuStrip
        Get
            ' The menu is kept on the text box and copied to the numeric box, so right-clicking
            ' either shows the same menu.
            Return txtTextBox.ContextMenuStrip
        End Get
        Set(ByVal value As System.Windows.Forms.ContextMenuStrip)
            txtTextBox.ContextMenuStrip = value
            txtNumericBox.ContextMenuStrip = value
        End Set
    End Property
    Public Property Enabled() As Boolean
        Get
            ' Reported from the numeric box and applied to both children. OnKeyPress checks this
            ' value.
            Return txtNumericBox.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.txtNumericBox.Enabled = value
            Me.txtTextBox.Enabled = value
        End Set
    End Property

    Private pbolFocusSelect As Boolean
    Public Property FocusSelect() As Boolean
        Get
            ' When true, the GotFocus handlers select the numeric box's text before forwarding the
            ' event.
            Return pbolFocusSelect
        End Get
        Set(ByVal value As Boolean)
            pbolFocusSelect = value
        End Set
    End Property
    Public Shadows Property Font() As System.Drawing.Font
        Get
            Return Me.txtNumericBox.Font
        End Get
        Set(ByVal value As System.Drawing.Font)
            Me.txtNumericBox.Font = value
            Me.txtTextBox.Font = value
            ' A new font can change the numeric box's height, so the layout is redone.
            ResizeBox()
        End Set
    End Property

    Public Shadows Property ForeColor() As System.Drawing.Color
        Get
            Return Me.txtNumericBox.ForeColor
        End Get

        Set(ByVal value As System.Drawing.Color)
            ' Has the same effect as TextColor.
            Me.txtNumericBox.ForeColor = value
            Me.txtTextBox.ForeColor = value
        End Set
    End Property
    Public Property Locked() As Boolean
        Get
            ' Maps to ReadOnly on both children, so the user can still focus and select but cannot
            ' edit.
            Return Me.txtNumericBox.ReadOnly
        End Get

        Set(ByVal value As Boolean)
            Me.txtNumericBox.ReadOnly = value
            Me.txtTextBox.ReadOnly = value
        End Set
    End Property
    Public Property MouseIcon() As System.Windows.Forms.Cursor
        Get
            Return txtNumericBox.Cursor
        End Get
        Set(ByVal value As System.Windows.Forms.Cursor)
            ' Maps to the cursor shown over both children.
            Me.txtNumericBox.Cursor = value
            Me.txtTextBox.Cursor = value
        End Set
    End Property
    ''' <summary>
    ''' One ToolTip component serves both children.
    ''' </summary>
    Private m_objToolTip As New ToolTip
    Public Property [ToolTip]() As String
        Get
            Dim t As ToolTip = m_objToolTip
            Return t.GetToolTip(txtNumericBox)
        End Get
        Set(ByVal value As String)
            Dim t As ToolTip = m_objToolTip
            ' Set on both boxes so the hover text is the same whichever box is visible. The getter
            ' reads it back from the numeric box.
            t.SetToolTip(Me.txtNumericBox, value)
            t.SetToolTip(Me.txtTextBox, value)
        End Set
    End Property
    Public Property Value() As Double
        Get
            Dim y As Integer
            Dim z As Integer
            Dim strWork As String
            Dim tmp As Double = 0.0
            ' In No_Spin mode the number comes from the typed text; otherwise it comes from the
            ' spinner's Decimal value.
            If Spin = clsControls.SpinType.No_Spin Then
                strWork = txtTextBox.Text
            Else
                strWork = Trim(Str(txtNumericBox.Value))
            End If
            ' With CustomFormat "CURRENCY" in any case, numeric text is passed through Format
            ' "Currency" and the result is converted to the Double. Non-numeric text gives 0.
            If UCase(CustomFormat) = "CURRENCY" Then
                If IsNumeric(strWork) Then tmp = Format(strWork, "Currency")
            Else
                ' Every character in this list except the separator is removed before parsing.
                ' "1,234.50" becomes "1234.50", so 1234.5, and "12.5%" becomes 12.5. "-" is not in
                ' the list, so the sign survives.
                z = (Len("~`!@#$%^&*()_+=}{][':;><?/|\,."))
                For y = 1 To z
                    If Mid("~`!@#$%^&*()_+=}{][':;><?/|\,.", y, 1) <> m_strDecimal Then
                        strWork = Replace(strWork, Mid("~`!@#$%^&*()_+=}{][':;><?/|\,.", y, 1), "")
                    End If
                Next
                ' Empty text fails IsNumeric, so empty or unparsable text returns 0.
                If IsNumeric(strWork) Then
                    If Len(strWork) > 0 Then
                        If m_strDecimal = "." Then
                            ' Val always reads "." as the decimal point. CDbl, used for other
                            ' separators, follows the current culture.
                            tmp = Val(strWork)
                        Else
                            tmp = CDbl(strWork)
                        End If
                    End If
                End If
            End If
            Return tmp
        End Get
        Set(ByVal Value As Double)
            ' The spinner is written first. A change there raises its ValueChanged handler, which
            ' clamps the value and raises the change events. NumericUpDown itself throws if the
            ' value lies outside its own Minimum..Maximum, which are separate from MinValue and
            ' MaxValue.
            txtNumericBox.Value = Value
            If MoneyFormat Then
                ' Money mode always shows two places; for example 3 shows "3.00".
                Me.txtTextBox.Text = Format(Value, "0.00")
            Else
                Me.txtTextBox.Text = Trim(Value)
                If Me.txtNumericBox.DecimalPlaces > 0 Then
                    ' DecimalPlaces is a minimum, and up to five more places are kept. With 2
                    ' places, 3 shows "3.00" and 3.14159 shows "3.14159".
                    Me.txtTextBox.Text = Format(NC(Me.txtTextBox.Text), "0." & StrDup(Me.txtNumericBox.DecimalPlaces, "0") & "#####")
                End If
                ' A custom format runs last and can replace the text just written.
                AssignCustomFormat()
            End If
        End Set
    End Property
    Private pbolMoneyFormat As Boolean
    Public Property MoneyFormat() As Boolean
        Get
            Return pbolMoneyFormat
        End Get
        Set(ByVal value As Boolean)
            pbolMoneyFormat = value
            ' Turning money mode on forces two places on the spinner. Turning it off leaves
            ' DecimalPlaces unchanged.
            If pbolMoneyFormat Then
                txtNumericBox.DecimalPlaces = IIf(value, 2, 0)
            End If
        End Set
    End Property
    Public Property DecimalPlaces() As Integer
        Get
            ' The spinner's value also sets the text formatting and CheckDouble's digit limit. The
            ' spinner's ValueChanged handler can raise it.
            Return Me.txtNumericBox.DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            Me.txtNumericBox.DecimalPlaces = value
        End Set
    End Property
    Public Property TextColor() As System.Drawing.Color
        Get
            Return Me.txtNumericBox.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.txtNumericBox.ForeColor = value
            Me.txtTextBox.ForeColor = value
        End Set
    End Property
    Private pintSpinType As clsControls.SpinType
    Public Property Spin() As clsControls.SpinType
        Get
            Return pintSpinType
        End Get
        Set(ByVal value As clsControls.SpinType)
            pintSpinType = value
            ' Both boxes are hidden first, then exactly one is shown. This also decides where the
            ' Value getter reads from.
            txtTextBox.Visible = False
            txtNumericBox.Visible = False
            Select Case pintSpinType
                Case clsControls.SpinType.Left_Spin
                    Me.txtNumericBox.Visible = True
                    Me.txtNumericBox.UpDownAlign = LeftRightAlignment.Left
                Case clsControls.SpinType.Right_Spin
                    Me.txtNumericBox.Visible = True
                    Me.txtNumericBox.UpDownAlign = LeftRightAlignment.Right
                Case Else
                    txtTextBox.Visible = True
            End Select
        End Set
    End Property
    Public Property SpinChange() As Double
        Get
            Return txtNumericBox.Increment
        End Get
        Set(ByVal value As Double)
            ' Increment is a Decimal, so the Double is converted; 0.25 steps the spinner by 0.25.
            Me.txtNumericBox.Increment = CDec(value)
        End Set
    End Property
    Private pdblMaxValue As Double
    Public Property MaxValue() As Double
        Get
            Return pdblMaxValue
        End Get
        Set(ByVal Value As Double)
            ' Both bounds apply once either one is nonzero, and both 0 means no limit. So with
            ' MinValue 5 and MaxValue 0, a value of 7 is clamped to 0.
            pdblMaxValue = Value
        End Set
    End Property
    Private pdblMinValue As Double
    Public Property MinValue() As Double
        Get
            Return pdblMinValue
        End Get
        Set(ByVal Value As Double)
            pdblMinValue = Value
        End Set
    End Property
    Public Property FillColor() As System.Drawing.Color
        Get
            Return Me.txtNumericBox.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.txtNumericBox.BackColor = value
            Me.txtTextBox.BackColor = value
        End Set
    End Property
    Public Property CustomFormat() As String
        Get
            Return m_strCustomFormat
        End Get
        Set(ByVal value As String)
            ' Only stored here. It takes effect the next time Value is set or the text box loses
            ' focus; "CURRENCY" changes parsing, while "PERCENT", "%" and other formats change
            ' display.
            m_strCustomFormat = value
        End Set
    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Dim tmpFont As Font = New System.Drawing.Font("MicroSoft Sans Serif", 8, FontStyle.Regular, GraphicsUnit.Point)
        ' Initial settings go through the public properties so both children get the same values.
        ' Spin is set before Value so the text box is visible when Value writes its text.
        BackColor = SystemColors.Window
        BorderStyle = BorderStyle.Fixed3D
        CustomFormat = ""
        Enabled = True
        FocusSelect = False
        Font = tmpFont
        ForeColor = SystemColors.WindowText
        Locked = False
        MoneyFormat = False
        MouseIcon = Nothing
        Spin = clsControls.SpinType.No_Spin
        SpinChange = 1
        MaxValue = 0
        MinValue = 0
        ToolTip = ""
        Value = 0

    End Sub
    Private Sub txtNumericBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumericBox.Click

        If m_blnEnterCell Then
            ' Str gives a leading space for positive numbers, which Trim removes, so 12.5 selects
            ' 4 characters.
            txtNumericBox.Select(0, Len(Trim(Str(txtNumericBox.Value))))
            m_blnEnterCell = False
        End If
        RaiseEvent Click(UniqueID)
    End Sub

    Private Sub txtTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextBox.Click

        If m_blnEnterCell Then
            txtNumericBox.Select(0, Len(Trim(Str(txtNumericBox.Value))))
            m_blnEnterCell = False
        End If
        RaiseEvent Click(UniqueID)
    End Sub

    Private Sub txtNumericBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumericBox.DoubleClick
        RaiseEvent DblClick(UniqueID)
    End Sub
    Private Sub txtTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextBox.DoubleClick
        RaiseEvent DblClick(UniqueID)
    End Sub
    Private Sub txtNumericBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumericBox.Enter

        ' Enter fires before the mouse Click, so the flag is set when that first click arrives.
        m_blnEnterCell = True

    End Sub

    Private Sub txtNumericBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumericBox.GotFocus
        If FocusSelect Then Me.txtNumericBox.Select(0, Len(txtNumericBox.Value))
        RaiseEvent GotFocus(UniqueID)
    End Sub
    Private Sub txtTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextBox.Enter

        m_blnEnterCell = True

    End Sub

    Private Sub txtTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextBox.GotFocus
        If FocusSelect Then Me.txtNumericBox.Select(0, Len(txtNumericBox.Value))
        RaiseEvent GotFocus(UniqueID)
    End Sub
    Private Sub txtNumericBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumericBox.KeyDown
        ' The same KeyEventArgs object is forwarded, so listeners can set Handled or
        ' SuppressKeyPress on the real key.
        RaiseEvent KeyDown(UniqueID, e)
    End Sub
    Private Sub txtNumericBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumericBox.KeyPress
        ' Asc(e.KeyChar) is an expression, so a listener's change to KeyAscii lands on a temporary
        ' copy and does not affect the key.
        RaiseEvent KeyPress(UniqueID, Asc(e.KeyChar))
    End Sub
    Private Sub txtNumericBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumericBox.KeyUp
        ' e.Shift is Boolean and is widened to Integer, so a held Shift is reported as -1.
        RaiseEvent KeyUp(UniqueID, e.KeyCode, e.Shift)
    End Sub
    Private Sub txtTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTextBox.KeyDown
        ' With the default "." separator, Asc gives 46, which is also Keys.Delete. Delete
        ' therefore enters this branch, and CheckDouble lets it through by its exemption for key
        ' code 46.
        If e.KeyCode = (Asc(m_strDecimal)) Or e.KeyCode = Keys.Subtract Then
            If CheckDouble(0, e.KeyCode) = 0 Then
                e.Handled = False
            End If
        End If
        RaiseEvent KeyDown(UniqueID, e)
    End Sub
    Private Sub txtTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTextBox.KeyPress
        Dim NEGREALLY As Boolean = False
        ' Minus is noted before filtering, because CheckDouble applies the sign to the text itself
        ' and returns 0.
        NEGREALLY = Asc(e.KeyChar) = 45
        e.KeyChar = Chr(CheckDouble(Asc(e.KeyChar), 0))
        ' Listeners are told that "-" was pressed, and then the character is nulled so the box
        ' does not insert a second sign. With text "5", pressing "-" leaves "-5".
        If NEGREALLY Then e.KeyChar = "-"
        RaiseEvent KeyPress(UniqueID, Asc(e.KeyChar))
        If NEGREALLY Then e.KeyChar = vbNullChar
        ' Refused characters come back as Chr(0) and are marked handled, so the text box drops
        ' them.
        If Asc(e.KeyChar) = 0 Then e.Handled = True
    End Sub
    Private Sub txtTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTextBox.KeyUp
        RaiseEvent KeyUp(UniqueID, e.KeyCode, e.Shift)
    End Sub
    Private Sub txtTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextBox.LostFocus
        ' Each clamp returns straight away because assigning Value has already formatted the text.
        If MinValue <> 0 Or MaxValue <> 0 Then
            If Value < MinValue Then
                Value = MinValue
                Return
            End If
            If Value > MaxValue Then
                Value = MaxValue
                Return
            End If
        End If
        If MoneyFormat Then
            Me.txtTextBox.Text = Format(Value, "0.00")
        Else
            If Me.txtNumericBox.DecimalPlaces > 0 Then
                ' Reformats the typed text on exit; for example "7" with 2 places becomes "7.00".
                Me.txtTextBox.Text = Format(Value, "0." & StrDup(Me.txtNumericBox.DecimalPlaces, "0") & "#####")
            End If
            AssignCustomFormat()
        End If
    End Sub
    Private Sub txtNumericBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNumericBox.MouseDown
        RaiseEvent MouseDown(UniqueID, e.Button, e.X, e.Y)
    End Sub
    Private Sub txtNumericBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNumericBox.MouseUp
        RaiseEvent MouseUp(UniqueID, e.Button, e.X, e.Y)
    End Sub
    Private Sub txtNumericBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumericBox.ValueChanged
        ' The assignment of Value raises this handler again with the value in range. That nested
        ' call raises the change events, so the outer call returns without raising them.
        If MinValue <> 0 Or MaxValue <> 0 Then
            If Value < MinValue Then
                Value = MinValue
                txtNumericBox.Value = Value
                Return
            End If
            If Value > MaxValue Then
                Value = MaxValue
                txtNumericBox.Value = Value
                Return
            End If
        End If
        ' Tests from 7 places down and sets the first count whose digit is nonzero, using exact
        ' Decimal arithmetic. For 2.125, the tests at 7, 6, 5 and 4 places give 0, and 2.125 *
        ' 1000 Mod 10 = 5, so 3 places. No branch lowers the count to 0, so a whole number keeps
        ' the previous count.
        If ((txtNumericBox.Value * 10000000) Mod 10) <> 0 Then
            txtNumericBox.DecimalPlaces = 7
        ElseIf ((txtNumericBox.Value * 1000000) Mod 10) <> 0 Then
            txtNumericBox.DecimalPlaces = 6
        ElseIf ((txtNumericBox.Value * 100000) Mod 10) <> 0 Then
            txtNumericBox.DecimalPlaces = 5
        ElseIf ((txtNumericBox.Value * 10000) Mod 10) <> 0 Then
            txtNumericBox.DecimalPlaces = 4
        ElseIf ((txtNumericBox.Value * 1000) Mod 10) <> 0 Then
            txtNumericBox.DecimalPlaces = 3
        ElseIf ((txtNumericBox.Value * 100) Mod 10) <> 0 Then
            txtNumericBox.DecimalPlaces = 2
        ElseIf ((txtNumericBox.Value * 10) Mod 10) <> 0 Then
            txtNumericBox.DecimalPlaces = 1
        End If
        ' Raised in the order ValueChanged, OnDataChanged, Change. The text box path raises only
        ' Change and then OnDataChanged.
        RaiseEvent ValueChanged(UniqueID)
        RaiseEvent OnDataChanged()
        RaiseEvent Change(UniqueID)
    End Sub
    Private Sub txtTextBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTextBox.MouseDown
        RaiseEvent MouseDown(UniqueID, e.Button, e.X, e.Y)
    End Sub
    Private Sub txtTextBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTextBox.MouseMove
        RaiseEvent MouseMove(UniqueID, e.Button, e.X, e.Y)
    End Sub
    Private Sub txtTextBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTextBox.MouseUp
        RaiseEvent MouseUp(UniqueID, e.Button, e.X, e.Y)
    End Sub
    Private Sub txtTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextBox.TextChanged
        ' Also fires when Value or LostFocus rewrites the text, not just when the user types.
        RaiseEvent Change(UniqueID)
        RaiseEvent OnDataChanged()
    End Sub

    Private Sub ctlDoubleBox_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    Public Sub Unload()
        ' Disposes only the two child boxes; the control itself is left to its owner.
        Me.txtNumericBox.Dispose()
        Me.txtTextBox.Dispose()
    End Sub


    Private Sub ctlDoubleBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ResizeBox()
    End Sub
    Public ReadOnly Property FormattedText() As String
        Get
            Dim y As String
            ' Converts the raw text with the current culture and no punctuation stripping, so text
            ' that is not a plain number makes the conversion throw. CustomFormat is ignored.
            Dim x As Double = txtTextBox.Text
            If MoneyFormat Then
                y = Format(x, "0.00")
            Else
                y = Trim(x)
                If Me.txtNumericBox.DecimalPlaces > 0 Then
                    y = Format(x, "0." & StrDup(Me.txtNumericBox.DecimalPlaces, "0") & "#####")
                End If
            End If
            Return y
        End Get
    End Property
    Public Property Text() As String
        Get
            Return txtTextBox.Text
        End Get
        Set(ByVal value As String)
            ' Non-numeric input is ignored. Numeric input goes through Val, which reads "." as the
            ' decimal point, and then through the Value setter, so "3.50" is stored as 3.5 and
            ' reformatted.
            If IsNumeric(value) Then Me.Value = Val(value)
        End Set
    End Property
    Public Sub OnKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' A key that reaches the control itself replaces both boxes' content with that one
        ' character and puts the caret after it. The character is converted to the spinner's
        ' Decimal, so it must be numeric.
        If Me.Enabled Then
            txtNumericBox.Value = e.KeyChar.ToString()
            txtTextBox.Text = e.KeyChar.ToString()
            txtTextBox.SelectionStart = 1
        Else
            e.Handled = True
            Return
        End If
    End Sub
End Class
