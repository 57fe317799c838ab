' Provides a WinForms TextBox that holds a Double. Each keystroke passes through CheckDouble. It
' lets through digits, one decimal character, a leading minus sign, Delete and Backspace, and it
' limits the digits typed after the point to DecimalPlaces. The Value getter parses the text into
' a Double by stripping punctuation. The Value setter writes the text back using MoneyFormat,
' DecimalPlaces and then CustomFormat, the last applied by AssignCustomFormat. On losing focus the
' value is clamped to MinValue and MaxValue and reformatted, and click, key, mouse and text-change
' events are re-raised with UniqueID.
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms

Public Class clsDoubleBox
	Inherits TextBox

	Public Event Change(ByVal UniqueID As Object)
	Public Event Click(ByVal UniqueID As Object)
	Public Event DblClick(ByVal UniqueID As Object)
	Public Event GotFocus(ByVal UniqueID As Object)
	Public Event KeyDown(ByVal UniqueID As Object, ByRef e As KeyEventArgs)
	Public Event KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
	Public Event KeyUp(ByVal UniqueID As Object, ByVal KeyCode As Integer, ByVal Shift As Integer)
	Public Event MouseDown(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
	Public Event MouseMove(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
	Public Event MouseUp(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
	Public Event ValueChanged(ByVal UniqueID As Object)
	''' <summary>
	''' Untyped value passed as the first argument of each re-raised event except OnDataChanged, so
	''' one handler shared by several boxes can tell which one fired.
	''' </summary>
	Public UniqueID
	Public Event OnDataChanged()
	''' <summary>
	''' Holds "PERCENT" (any case), any string containing "%", "CURRENCY", or a format string for
	''' Format; blank means no custom format.
	''' </summary>
	Dim m_strCustomFormat As String

	''' <summary>
	''' Rebuilds the text from Value, so it relies on the Value getter stripping "%" and other
	''' punctuation. For example, with CustomFormat "%" and DecimalPlaces 2, text "12.50%" reads as
	''' 12.5 and is rewritten as "12.50%" again, with no second sign added.
	''' </summary>
	Private Sub AssignCustomFormat()
		'converst the value to the custom format if one has been specified
		If Len(Trim(Me.CustomFormat)) > 0 Then
			Dim dblVal As Double
			dblVal = Me.Value
			If UCase(Me.CustomFormat) = "PERCENT" Or InStr(Me.CustomFormat, "%") > 0 Then
				If Me.DecimalPlaces > 0 Then
					MyBase.Text = Format(Me.Value, "0." & StrDup(Me.DecimalPlaces, "0"))
				Else
					MyBase.Text = Trim(CStr(dblVal))
				End If
				MyBase.Text = MyBase.Text & "%"
			Else
				' Any other format string goes straight to Format; for example "0.0" turns 3.14159
				' into "3.1" under a culture that uses a point.
				MyBase.Text = Format(dblVal, Me.CustomFormat)
			End If
		End If
	End Sub
	''' <summary>
	''' Checks one keystroke given either as a character code (KeyAscii) or as a key code (KeyCode),
	''' with the other passed as 0. A rejected key has both zeroed, so 0 comes back; an accepted key
	''' returns KeyCode if it is nonzero, otherwise KeyAscii. Delete and Backspace (8) pass
	''' unchanged; any other key outside the numeric set, including other control characters,
	''' becomes 0.
	''' </summary>
	Private Function CheckDouble(ByVal KeyAscii As Integer, ByVal KeyCode As Integer) As Integer
		'takes a keycode and returns the proper keycode
		Dim longPoint As Integer
		Dim longLength As Integer
		Dim longX As Integer
		Dim blnIsNumber As Boolean
		' 48 to 57 are the codes for "0" to "9" and 45 is "-".
		blnIsNumber = (((KeyAscii >= 48) And (KeyAscii <= 57)) Or KeyAscii = 45 Or KeyCode = Keys.Subtract)
		If (blnIsNumber _
		Or KeyAscii = Asc(m_strDecimal) _
		Or (KeyCode = Keys.Decimal And m_strDecimal = ".")) Then
			'traps for the value "." hit____
			If KeyAscii = 46 Or KeyCode = Asc(m_strDecimal) Then
				' if one already exists then dont allow another
				If InStr(MyBase.Text, CStr(m_strDecimal)) > 0 Or (Me.DecimalPlaces = 0 And Me.DecimalPlaces > 0) Then
					' A second decimal character is refused because the text already holds one.
					KeyAscii = 0 : KeyCode = 0
				End If
			ElseIf KeyAscii = 45 Or KeyCode = Keys.Subtract Then
				'only allow the negative if its the first position
				If Len(Trim(MyBase.Text)) > 0 Then KeyAscii = 0 : KeyCode = 0
			End If
			'checks to see how many decimal places are currently in the text box
			If ((KeyAscii >= 48 And KeyAscii <= 57) And ((Me.DecimalPlaces > 0) Or (Me.DecimalPlaces > 0))) Then
				' For text "12.3" with DecimalPlaces 1, longPoint is 2 and longX counts 1 digit
				' after the point. With the caret at 4, which is at or past the point's position
				' 3, the count gives 1+1 > 1 and the digit is refused. With the caret at 1, left
				' of the point, the digit is accepted.
				longPoint = InStr(MyBase.Text, CStr(m_strDecimal)) - 1
				longX = -1
				longLength = Me.SelectionStart
				If longPoint = -1 Then longPoint = Len(MyBase.Text) Else longX = Len(MyBase.Text) - InStr(MyBase.Text, CStr(m_strDecimal))
				If longX > -1 And (longLength >= InStr(MyBase.Text, CStr(m_strDecimal))) Then
					If (longX + 1) > Me.DecimalPlaces Then
						KeyAscii = 0 : KeyCode = 0
					End If
				End If 'longx>-1
			ElseIf KeyAscii = 46 Or KeyCode = Asc(m_strDecimal) Then
				If InStr(MyBase.Text, CStr(m_strDecimal)) > 0 Then
					KeyAscii = 0 : KeyCode = 0
				End If
			End If 'KeyAscii >= 48 And KeyAscii <= 57
		ElseIf KeyCode <> Keys.Delete And KeyAscii <> 8 Then
			KeyAscii = 0 : KeyCode = 0
		End If
		CheckDouble = CInt(IIf(KeyCode = 0, KeyAscii, KeyCode))
	End Function

	Public Overloads Property BackColor() As System.Drawing.Color
		Get
			BackColor = MyBase.BackColor
		End Get
		Set(value As System.Drawing.Color)
			MyBase.BackColor = value
		End Set
	End Property

	Public Overloads Property BorderStyle() As System.Windows.Forms.BorderStyle
		Get
			'Syntax: object.BorderStyle = [number]
			BorderStyle = MyBase.BorderStyle
		End Get
		Set(value As System.Windows.Forms.BorderStyle)
			MyBase.BorderStyle = value
		End Set
	End Property

	Public Overloads Property ContextMenuStrip() As System.Windows.Forms.ContextMenuStrip
		Get
			'Syntax: object.ContextMenuStrip = [form.]menuname
			ContextMenuStrip = MyBase.ContextMenuStrip
		End Get
		Set(value As System.Windows.Forms.ContextMenuStrip)
			MyBase.ContextMenuStrip = value
		End Set
	End Property


	Public Overloads Property Enabled() As Boolean
		Get
			'Syntax: object.Enabled [= boolean]
			Enabled = MyBase.Enabled
		End Get
		Set(value As Boolean)
			MyBase.Enabled = value
		End Set
	End Property

	Private pbolFocusSelect As Boolean

	Public Overloads Property FocusSelect() As Boolean
		Get
			FocusSelect = pbolFocusSelect
		End Get
		Set(value As Boolean)
			pbolFocusSelect = value
		End Set
	End Property

	Public Overloads Property Font() As System.Drawing.Font
		Get
			'Syntax: object.Font = KnownColor
			Font = MyBase.Font
		End Get
		Set(value As System.Drawing.Font)
			MyBase.Font = value
		End Set
	End Property

	Public Overloads Property ForeColor() As System.Drawing.Color
		Get
			'Syntax: object.ForeColor = KnownColor
			ForeColor = MyBase.ForeColor
		End Get
		Set(value As System.Drawing.Color)
			MyBase.ForeColor = value
		End Set
	End Property

	''' <summary>
	''' Exposed under a different name, but it reads and writes the base ReadOnly property.
	''' </summary>
	Public Property Locked() As Boolean
		Get
			Locked = Me.ReadOnly
		End Get
		Set(value As Boolean)
			Me.ReadOnly = value
		End Set
	End Property

	Public Overloads Property MouseIcon() As System.Windows.Forms.Cursor
		Get
			MouseIcon = Me.Cursor
		End Get
		Set(value As System.Windows.Forms.Cursor)
			MyBase.Cursor = value
		End Set
	End Property

	''' <summary>
	''' Each box owns its own ToolTip component, which is disposed in the Disposed handler.
	''' </summary>
	Private m_ToolTip As New System.Windows.Forms.ToolTip

	Public Property ToolTip() As String
		Get
			Return m_ToolTip.GetToolTip(Me)
		End Get
		Set(ByVal Value As String)
			m_ToolTip.SetToolTip(Me, Value)
		End Set
	End Property

	''' <summary>
	''' Deletes every character of checkString except the current decimal character, then converts
	''' what is left. For example, "1,234.50%" becomes "1234.50" and yields 1234.5. A minus sign is
	''' not in checkString, so negatives survive. Empty or non-numeric text yields 0.
	''' </summary>
	Public Property Value() As Double
		Get
			'Syntax: object.Value()
			Dim i As Integer, intLength As Integer
			Const checkString As String = "~`!@#$%^&*()_+=}{][':;><?/|\,."
			Dim strDouble As String = "0"
			Dim dblTemp As Double = 0
			If Me.Spin = clsControls.SpinType.No_Spin Then
				strDouble = MyBase.Text
			End If

			' With CURRENCY, text that IsNumeric rejects as it stands gives 0; otherwise it goes
			' through the Currency named format and back through CDbl.
			If UCase(Me.CustomFormat) = "CURRENCY" Then
				If IsNumeric(strDouble) Then
					dblTemp = CDbl(Format(strDouble, "Currency"))
				End If
			Else
				intLength = Len(checkString)
				For i = 1 To intLength
					If Mid(checkString, i, 1) <> m_strDecimal Then strDouble = Replace(strDouble, Mid(checkString, i, 1), "")
				Next i

				If IsNumeric(strDouble) Then
					If Len(strDouble) > 0 Then
						' Val always reads a point as the decimal separator whatever the culture,
						' so it is used only when the decimal character is "."; CDbl follows the
						' current culture.
						If m_strDecimal = "." Then
							dblTemp = Val(strDouble)
						Else
							dblTemp = CDbl(strDouble)
						End If
					End If
				End If
			End If
			Value = dblTemp
		End Get
		Set(value As Double)
			'Syntax: object.Value()
			If Me.MoneyFormat = True Then
				' MoneyFormat takes precedence over DecimalPlaces and CustomFormat, so 3.456 is
				' shown as "3.46".
				MyBase.Text = Format(value, "0.00")
			Else
				MyBase.Text = Trim(CStr(value))
				'trim text so that just the value
				'trimmed text applied on both the currency property as well as the regular textbox property
				If Me.DecimalPlaces > 0 Then
					' With DecimalPlaces 3, a value of 2.5 is shown as "2.500" before any custom
					' format is applied on top.
					MyBase.Text = Format(Utility.NC(MyBase.Text), "0." & StrDup(Me.DecimalPlaces, "0"))
				End If
				AssignCustomFormat()
			End If
		End Set
	End Property

	Private pbolMoneyFormat As Boolean
	Public Property MoneyFormat() As Boolean
		Get
			MoneyFormat = pbolMoneyFormat
		End Get
		Set(value As Boolean)
			pbolMoneyFormat = value
			' Turning MoneyFormat on forces DecimalPlaces to 2; turning it off leaves
			' DecimalPlaces as it was.
			If pbolMoneyFormat = True Then Me.DecimalPlaces = CInt(IIf(value = True, 2, 0))
		End Set
	End Property

	Private m_intDecimalPlaces As Integer

	Public Property DecimalPlaces() As Integer
		Get
			DecimalPlaces = m_intDecimalPlaces
		End Get
		Set(value As Integer)
			m_intDecimalPlaces = value
		End Set
	End Property

	Public Property TextColor() As System.Drawing.Color
		Get
			'Syntax: object.TextColor = KnownColor
			TextColor = MyBase.ForeColor
		End Get
		Set(value As System.Drawing.Color)
			MyBase.ForeColor = value
		End Set
	End Property

	Private pintSpinType As clsControls.SpinType
	Public Property Spin() As clsControls.SpinType
		Get
			Spin = pintSpinType
		End Get
		Set(value As clsControls.SpinType)
			pintSpinType = value
			Select Case pintSpinType
				Case clsControls.SpinType.Left_Spin
					Debug.Print("Left Spine")
				Case clsControls.SpinType.Right_Spin
					Debug.Print("Right Spin")
			End Select
		End Set
	End Property

	Public Property SpinChange() As Double
		Get
		End Get
		Set(value As Double)
		End Set
	End Property

	Private pdblMaxValue As Double
	Public Property MaxValue() As Double
		Get
			MaxValue = pdblMaxValue
		End Get
		Set(value As Double)
			pdblMaxValue = value
		End Set
	End Property

	Private pdblMinValue As Double
	Public Property MinValue() As Double
		Get
			MinValue = pdblMinValue
		End Get
		Set(value As Double)
			pdblMinValue = value
		End Set
	End Property

	Public Property FillColor() As System.Drawing.Color
		Get
			'Syntax: object.FillColor = KnownColor
			FillColor = MyBase.BackColor
		End Get
		Set(value As System.Drawing.Color)
			MyBase.BackColor = value

		End Set
	End Property

	Public Property CustomFormat() As String
		Get
			CustomFormat = m_strCustomFormat
		End Get
		Set(value As String)
			m_strCustomFormat = value
		End Set
	End Property

	''' <summary>
	''' Value is assigned last, so the starting text is formatted with the settings just assigned
	''' and comes out as "0".
	''' </summary>
	Public Sub New()
		MyBase.New()

		'Initialize Property Values
		Dim fontForControl As New System.Drawing.Font("MicroSoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
		'Minimal shapes
		Me.BackColor = SystemColors.Window
		Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.CustomFormat = ""
		Me.Enabled = True
		Me.FocusSelect = False
		Me.Font = fontForControl
		Me.ForeColor = SystemColors.WindowText
		Me.Locked = False 'Need to emulate readonly
		Me.MoneyFormat = False
		Me.MouseIcon = Nothing
		Me.Spin = clsControls.SpinType.No_Spin
		Me.SpinChange = 1.0
		Me.MaxValue = 0.0
		Me.MinValue = 0.0
		Me.ToolTip = ""
		Me.Value = 0.0
	End Sub

	'vb6.0 code follows
	Private Sub txtTextBox_Click(sender As Object, e As EventArgs) Handles MyBase.Click
		' A click ends the entered state, so the next key edits at the caret instead of replacing
		' the whole text.
		If m_blnEnterCell = True Then m_blnEnterCell = False
		RaiseEvent Click(UniqueID)
	End Sub
	Private Sub txtTextBox_DoubleClick(sender As Object, e As EventArgs) Handles MyBase.DoubleClick
		RaiseEvent DblClick(UniqueID)
	End Sub
	'Variable strDecimal As String
	Private m_strDecimal = "."
	''' <summary>
	''' True from the moment focus enters until a click or the first printable key; while it is
	''' true, OnKeyPress replaces the whole text with the typed character.
	''' </summary>
	Private m_blnEnterCell As Boolean = False
	Private Sub txtTextBox_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter
		m_blnEnterCell = True
	End Sub
	''' <summary>
	''' Decimal and Subtract key codes are checked here before KeyDown is re-raised; characters are
	''' actually refused in the KeyPress handler.
	''' </summary>
	Private Sub txtTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
		If e.KeyCode = Asc(m_strDecimal) Or e.KeyCode = Keys.Subtract Then
			If CheckDouble(0, e.KeyCode) = 0 Then e.Handled = False
		End If
		RaiseEvent KeyDown(UniqueID, e)
	End Sub
	''' <summary>
	''' A refused key comes back from CheckDouble as 0, so the character becomes Chr(0), and
	''' subscribers receive the filtered code.
	''' </summary>
	Private Sub txtTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
		'traps numeric values
		e.KeyChar = Chr(CheckDouble(Asc(e.KeyChar), 0))
		RaiseEvent KeyPress(UniqueID, Asc(e.KeyChar))
	End Sub
	Private Sub txtTextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
		RaiseEvent KeyUp(UniqueID, CInt(e.KeyCode), CInt(e.Shift))
	End Sub
	''' <summary>
	''' The range check is skipped only while both limits are 0, so setting just MaxValue still
	''' enforces the default minimum of 0. For example, with limits 0 and 100, text "150" shows a
	''' warning and sets the value to 100. Exit Sub skips the reformat below because the Value
	''' setter has just formatted the text.
	''' </summary>
	Private Sub txtTextBox_LostFocus(sender As Object, e As EventArgs) Handles MyBase.LostFocus
		If MinValue <> 0 Or MaxValue <> 0 Then
			If Me.Value < MinValue Then
				MsgBox("Value must be greater than or equal to the minumum value of " & CStr(MinValue) & "!", MsgBoxStyle.Exclamation, "Numeric")
				Me.Value = MinValue
				Exit Sub
			ElseIf Me.Value > MaxValue Then
				MsgBox("Value must be less than or equal to the maximum value of " & CStr(MaxValue) & "!", MsgBoxStyle.Exclamation, "Numeric")
				Me.Value = MaxValue
				Exit Sub
			End If
		End If

		'trap that moneyformat value


		' Standardize value if cell should be formatted (we are tabbing away, so we need to display
		' accurately any specified formatting), otherwise re-show the formatted value.
		If Me.MoneyFormat = True Then
			' Reformats on leaving the box so the display matches the chosen formatting even after
			' free typing.
			MyBase.Text = Format(Me.Value, "0.00")
		Else
			If Me.DecimalPlaces > 0 Then
				MyBase.Text = Format(Me.Value, "0." & StrDup(Me.DecimalPlaces, "0"))
			End If
			AssignCustomFormat()
		End If
	End Sub
	Private Sub txtTextBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
		RaiseEvent MouseDown(UniqueID, CInt(e.Button), e.X, e.Y)
	End Sub
	Private Sub txtTextBox_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
		RaiseEvent MouseMove(UniqueID, CInt(e.Button), e.X, e.Y)
	End Sub
	Private Sub txtTextBox_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
		RaiseEvent MouseUp(UniqueID, CInt(e.Button), e.X, e.Y)
	End Sub
	''' <summary>
	''' Fires on every text change, including those made by the Value setter and by the reformat on
	''' focus loss.
	''' </summary>
	Private Sub txtTextBox_TextChanged(sender As Object, e As EventArgs) Handles MyBase.TextChanged
		RaiseEvent Change(UniqueID)
		RaiseEvent OnDataChanged()
	End Sub
	Private Sub ctlDoubleBox_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
		m_ToolTip.Dispose()
	End Sub
	''' <summary>
	''' Disposes the control itself, which in turn triggers the Disposed handler that releases the
	''' tooltip.
	''' </summary>
	Public Sub Unload()
		MyBase.Dispose()
	End Sub
	Private Sub ctlDoubleBox_Resize(sender As Object, e As EventArgs) Handles Me.Resize

	End Sub
	''' <summary>
	''' Formats the raw text as the Value setter would, but ignores CustomFormat and leaves the
	''' display unchanged; with DecimalPlaces 2, text "7.1" gives "7.10".
	''' </summary>
	Public ReadOnly Property FormattedText() As String
		Get
			Dim dblVal As Double
			Dim strText As String
			dblVal = MyBase.Text
			If Me.MoneyFormat = True Then
				strText = Format(dblVal, "0.00")
			Else
				strText = Trim(CStr(dblVal))
				If Me.DecimalPlaces > 0 Then
					strText = Format(dblVal, "0." & StrDup(Me.DecimalPlaces, "0"))
				End If
			End If
			Return strText
		End Get
	End Property

	''' <summary>
	''' Non-numeric strings are ignored and leave the text as it is. Numeric ones pass through Val
	''' and the Value setter, so setting "5" with DecimalPlaces 2 shows "5.00". Because the property
	''' is Shadows, a TextBox-typed reference bypasses this and sets the base Text directly.
	''' </summary>
	Public Shadows Property Text() As String
		Get
			Return MyBase.Text
		End Get
		Set(ByVal Value As String)
			If IsNumeric(Value) Then
				Me.Value = Val(Value)
			End If
		End Set
	End Property

	''' <summary>
	''' On the first printable key after focus enters, the whole text is replaced by that character
	''' and the caret is placed after it; e.Handled stops the TextBox from inserting the key a
	''' second time.
	''' </summary>
	Public Sub OnKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		If m_blnEnterCell = True And Not Char.IsControl(e.KeyChar) Then
			m_blnEnterCell = False
			MyBase.Text = e.KeyChar.ToString()
			Me.SelectionStart = 1
			e.Handled = True
		End If
	End Sub
End Class
