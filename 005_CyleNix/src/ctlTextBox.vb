''' <summary>
''' Wraps a single WinForms TextBox (txtTextBox) in a user control that filters typed keys through a
''' case style, an optional character mask and optional fill-character padding, and re-raises the
''' box's events tagged with UniqueID. Keystrokes flow through KeyDown, KeyPress, TextChanged and
''' KeyUp: KeyPress first adjusts the key with CheckCaseStyle, lets the host's handler change it,
''' then hands it to ValidateMask when Mask is set or to AddedFillChar otherwise, and swallows it
''' when the result is 0. The Text property is the formatting gate: its setter lays the value over
''' the mask and applies the case style, its getter strips fill characters, while TextRaw reads the
''' box unchanged. On focus the text is padded with fill characters and left-aligned, and on leaving
''' the padding is stripped and the saved alignment restored, with m_blnDontTriggerChange keeping
''' those rewrites from raising Change. pintLastKey and pbolHasFocus carry state between the
''' handlers.
''' </summary>
Public Class ctlTextBox

    ''' <summary>
    ''' Every event below passes UniqueID first, the value the host assigned to the public field of
    ''' that name, so one handler can tell several instances apart.
    ''' </summary>
    Public Delegate Sub ChangeEventHandler(ByVal UniqueID As Object)
    Public Event Change As ChangeEventHandler

    Public Delegate Sub ClickEventHandler(ByVal UniqueID As Object)
    Public Event Click As ClickEventHandler

    Public Delegate Sub DblClickEventHandler(ByVal UniqueID As Object)
    Public Event DblClick As DblClickEventHandler

    Public Delegate Sub GotFocusEventHandler(ByVal UniqueID As Object)
    Public Event GotFocus As GotFocusEventHandler

    ''' <summary>
    ''' e is passed ByRef, and txtTextBox_KeyDown raises this before its own Delete handling, so a
    ''' handler sees the key first.
    ''' </summary>
    Public Delegate Sub KeyDownEventHandler(ByVal UniqueID As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
    Public Event KeyDown As KeyDownEventHandler

    ''' <summary>
    ''' KeyAscii is ByRef: txtTextBox_KeyPress raises this after the case-style adjustment and feeds
    ''' whatever value the handler leaves into the mask or fill logic; 0 swallows the key.
    ''' </summary>
    Public Delegate Sub KeyPressEventHandler(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
    Public Event KeyPress As KeyPressEventHandler

    ''' <summary>
    ''' KeyUp receives e.KeyCode as an Integer and Shift as CInt of a Boolean, so -1 when Shift is
    ''' held and 0 otherwise.
    ''' </summary>
    Public Delegate Sub KeyUpEventHandler(ByVal UniqueID As Object, ByVal KeyCode As Integer, ByVal Shift As Integer)
    Public Event KeyUp As KeyUpEventHandler

    Public Delegate Sub LostFocusEventHandler(ByVal UniqueID As Object)
    Public Event LostFocus As LostFocusEventHandler

    ''' <summary>
    ''' Button is the MouseButtons flag value converted to Integer; x and y are in the inner
    ''' TextBox's client coordinates.
    ''' </summary>
    Public Delegate Sub MouseDownEventHandler(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event MouseDown As MouseDownEventHandler

    Public Delegate Sub MouseMoveEventHandler(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event MouseMove As MouseMoveEventHandler

    Public Delegate Sub MouseUpEventHandler(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event MouseUp As MouseUpEventHandler

    Public UniqueID As Object

    Public Property ContextMenuStrip() As ContextMenuStrip
        Get
            ContextMenuStrip = txtTextBox.ContextMenuStrip
        End Get
        Set(ByVal Value As ContextMenuStrip)
            txtTextBox.ContextMenuStrip = Value
        End Set
    End Property

    Public Property Alignment() As System.Windows.Forms.HorizontalAlignment
        Get
            Alignment = txtTextBox.TextAlign
        End Get
        Set(ByVal Value As System.Windows.Forms.HorizontalAlignment)
            txtTextBox.TextAlign = Value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for CaseStyle, held as Integer; the Text setter compares it against MixedCase
    ''' (0) to decide whether DefaultCase runs.
    ''' </summary>
    Private pintCaseStyle As Integer

    ''' <summary>
    ''' Only the first five members have distinct values; every later name is an alias of MixedCase
    ''' or UpperCase and behaves exactly like it.
    ''' </summary>
    Public Enum CaseStyleType
       MixedCase
       UpperCase
       LowerCase
       ProperCase
       FirstCap
       Normal = MixedCase
       None = MixedCase
       [Nothing] = MixedCase
       AnyCase = MixedCase
       csAnyCase = MixedCase
       csNone = MixedCase
       csNormal = MixedCase
       TextCase = MixedCase
       VALROTIA_NormalCase = MixedCase
       LOWERCASE_LATCH = MixedCase
       Upper = UpperCase
       csUpper = UpperCase
       valrotiaUpperCase = UpperCase
    End Enum

    ''' <summary>
    ''' Returns KeyAscii adjusted for CaseStyle as if typed at intSelStart into strText, and appends
    ''' the resulting character to r_strText. Besides the returned key, ProperCase can rewrite
    ''' txtTextBox.Text and SelStart directly when a space ends one of the listed small words. Codes
    ''' 97 to 122 and 65 to 90 are ASCII a-z and A-Z, which lie 32 apart.
    ''' </summary>
    Private Function CheckCaseStyle(ByVal KeyAscii As Integer, ByVal strText As String, ByVal intSelStart As Integer, Optional ByRef r_strText As String = "") As Integer
       Dim bolUpperCase As Boolean
       Dim strWords(8) As String
       Dim intWordCount As Integer
       Dim intCounter As Integer
       Dim intLastSpace As Integer
       Dim strLastWord As String

       ' Words that ProperCase turns back to lower case when a space is typed after them; they are
       ' compared against the upper-cased word.
       strWords(0) = "IS"
       strWords(1) = "THE"
       strWords(2) = "THAT"
       strWords(3) = "OR"
       strWords(4) = "EITHER"
       strWords(5) = "AND"
       strWords(6) = "AS"
       strWords(7) = "A"
       strWords(8) = "OF"

       Select Case CaseStyle
          Case CaseStyleType.UpperCase
             If (KeyAscii >= 97 And KeyAscii <= 122) Then
                KeyAscii = KeyAscii - 32
             End If
          Case CaseStyleType.LowerCase
             If (KeyAscii >= 65 And KeyAscii <= 90) Then
                KeyAscii = KeyAscii + 32
             End If
          ' FirstCap upper-cases only a letter typed at the very start; later letters pass
          ' unchanged.
          Case CaseStyleType.FirstCap
             If intSelStart = 0 Then
                If (KeyAscii >= 97 And KeyAscii <= 122) Then
                   KeyAscii = KeyAscii - 32
                End If
             End If
          Case CaseStyleType.ProperCase
             ' Mid(strText, intSelStart, 1) is the character just before the caret, since Mid is
             ' 1-based. A letter is capitalised at the start, after a space or apostrophe, or when
             ' the two characters ending at the caret are "Mc": for "xMc" with caret 3 the start
             ' is 3-1=2 and Mid gives "Mc"; the IIf keeps the start at least 1 for short text.
             If intSelStart = 0 Then
                bolUpperCase = True
             ElseIf Mid$(strText, intSelStart, 1) = " " Or _
                    Mid$(strText, intSelStart, 1) = "'" Or _
                    Mid$(strText, IIf((intSelStart - 1 > 1), (intSelStart - 1), 1), 2) = "Mc" Then
                bolUpperCase = True
             ElseIf KeyAscii = 32 Then
                ' Typing a space: InStrRev searches backward from the caret for the previous
                ' space, so the text between it and the caret is the word just finished, and the
                ' first word is never lowered. Example: "Cat Of" with caret 6 finds the space at
                ' 4, the word "OF" matches, and the box becomes "Cat of" before the typed space is
                ' added.
                intLastSpace = InStrRev(strText, " ", intSelStart)
                If intLastSpace > 0 Then
                   strLastWord = UCase(Mid(strText, intLastSpace + 1, intSelStart - intLastSpace))
                   intWordCount = UBound(strWords)
                   For intCounter = 0 To intWordCount
                      If strWords(intCounter) = strLastWord Then
                         ' The box text and r_strText are both rebuilt with the lower-cased word;
                         ' SelStart is restored because assigning Text resets the selection.
                         txtTextBox.Text = Strings.Left(strText, intLastSpace) & LCase$(strWords(intCounter)) & Mid(strText, intSelStart + 1)
                         r_strText = Strings.Left(strText, intLastSpace) & LCase$(strWords(intCounter))
                         SelStart = intSelStart
                         Exit For
                      End If
                   Next intCounter
                End If
             End If
             If KeyAscii >= 97 And KeyAscii <= 122 And bolUpperCase Then
                KeyAscii = KeyAscii - 32
             End If
       End Select
       ' Every style, MixedCase included, appends the final character, which is how DefaultCase
       ' builds its output one character at a time.
       r_strText = r_strText & Chr(KeyAscii)
       CheckCaseStyle = KeyAscii
    End Function

    ''' <summary>
    ''' Re-runs the case style over a whole string by feeding each character to CheckCaseStyle as if
    ''' typed at the end of the output built so far; strOutText is both the text context and the
    ''' ByRef accumulator. ProperCase may also write a partial result into txtTextBox.Text on the
    ''' way, which the Text setter then overwrites with this return value.
    ''' </summary>
    Private Function DefaultCase(ByVal strText As String) As String
       Dim strOutText As String
       Dim intPosition As Integer
       Dim intTEXT_LENGTH As Integer

       strOutText = ""
       intTEXT_LENGTH = Len(strText)

       For intPosition = 1 To intTEXT_LENGTH
          Call CheckCaseStyle(Asc(Mid$(strText, intPosition, 1)), strOutText, intPosition - 1, strOutText)
       Next intPosition

       DefaultCase = strOutText
    End Function

    ''' <summary>
    ''' Lays strText over Mask position by position: literal mask characters are copied from the
    ''' mask, and each placeholder (one of * % # U L ? or a custom mask char) takes the character at
    ''' the same position of strText, or strFill when that character is missing or blank. Example:
    ''' Mask "##-##", text "12", UseFillChar True, FillChar "_" and bolUseFill True give "12-__";
    ''' with bolUseFill False the tail is two spaces. Characters of strText at literal positions are
    ''' discarded, and an empty Mask returns strText unchanged.
    ''' </summary>
    Public Function DefaultMask(ByVal strText As String, ByVal bolUseFill As Boolean) As String
       Dim intPosition As Integer
       Dim intTEXT_LENGTH As Integer
       Dim strMaskText As String
       Dim strMaskChar As String
       Dim strStringChar As String
       Dim strFill As String

       If Len(Mask) > 0 Then
          strFill = IIf(UseFillChar And bolUseFill, FillChar, " ")
          strMaskText = ""
          intTEXT_LENGTH = Len(Mask)
          For intPosition = 1 To intTEXT_LENGTH
             strMaskChar = Mid$(Mask, intPosition, 1)
             If InStr("*%#UL?", strMaskChar) = 0 And Not IsCustomMaskChar(strMaskChar) Then
                strMaskText = strMaskText & strMaskChar
             Else
                strStringChar = Trim$(Mid$(strText, intPosition, 1))
                ' With fill turned off, a leftover fill character in the text becomes a plain
                ' space.
                If (strStringChar = FillChar) And Not (UseFillChar) Then
                   strStringChar = " "
                End If
                strMaskText = strMaskText & IIf(Len(strStringChar) = 0, strFill, strStringChar)
             End If
          Next intPosition
          DefaultMask = strMaskText
       Else
          DefaultMask = strText
       End If
    End Function

    Public Property BackColor() As System.Drawing.Color
        Get
            BackColor = txtTextBox.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            txtTextBox.BackColor = Value

        End Set
    End Property

    Public Property BorderStyle() As System.Windows.Forms.BorderStyle
        Get
            BorderStyle = txtTextBox.BorderStyle
        End Get
        Set(ByVal Value As System.Windows.Forms.BorderStyle)
            txtTextBox.BorderStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Set of characters the "?" placeholder accepts in ValidateMask.
    ''' </summary>
    Private pstrCharacterTable As String

    Public Property CharacterTable() As String
        Get
            CharacterTable = pstrCharacterTable
        End Get
        Set(ByVal Value As String)
            pstrCharacterTable = Value
        End Set
    End Property

    Private Function CheckTextDefault(ByVal strMask, ByVal strTextDefault) As String
       Dim intPosition As Integer
       Dim intTEXT_LENGTH As Integer
       Dim strChar As String

       If (Len(strTextDefault) > 0) And (Len(strMask) > 0) Then
          intTEXT_LENGTH = Len(strTextDefault)
          For intPosition = 1 To intTEXT_LENGTH
             strChar = Mid$(strTextDefault, intPosition, 1)
             If strChar <> " " Then
                strMask = Mid$(strMask, 1, intPosition - 1) & _
                                    Mid$(strTextDefault, intPosition, 1) & _
                                    Mid$(strMask, intPosition + 1)
             End If
          Next intPosition
       End If
       CheckTextDefault = strMask
    End Function

    Public Property Enabled() As Boolean
        Get
            Enabled = txtTextBox.Enabled
        End Get
        Set(ByVal Value As Boolean)
            txtTextBox.Enabled = Value
        End Set
    End Property

    Public Property MultiLine() As Boolean
        Get
            MultiLine = txtTextBox.Multiline
        End Get
        Set(ByVal Value As Boolean)
            txtTextBox.Multiline = Value
        End Set
    End Property

    Private pstrFillChar As String

    ''' <summary>
    ''' The setter keeps only the first character; an empty value stores an empty string.
    ''' </summary>
    Public Property FillChar() As String
        Get
            FillChar = pstrFillChar
        End Get
        Set(ByVal Value As String)
            pstrFillChar = Strings.Left(Value, 1)
        End Set
    End Property

    ''' <summary>
    ''' When True, GotFocus selects the text after reformatting it.
    ''' </summary>
    Private pbolFocusSelect As Boolean

    Public Property FocusSelect() As Boolean
        Get
            FocusSelect = pbolFocusSelect
        End Get
        Set(ByVal Value As Boolean)
            pbolFocusSelect = Value
        End Set
    End Property

    ''' <summary>
    ''' Linear search of column pMASKCHAR of the MaskChars table; False when no table is set. UBound
    ''' gives the last row index of the first dimension, so rows 0 through that bound are scanned.
    ''' </summary>
    Private Function IsCustomMaskChar(ByVal strMaskChar As String) As Boolean
       Dim intTotalMaskChars As Integer
       Dim intPosition As Integer
       Dim bolIsCustomMaskChar As Boolean

       bolIsCustomMaskChar = False

       If Not IsNothing(parrMaskChars) Then

          intTotalMaskChars = UBound(parrMaskChars)

          For intPosition = 0 To intTotalMaskChars
             If strMaskChar = parrMaskChars(intPosition, pMASKCHAR) Then
                bolIsCustomMaskChar = True
                Exit For
             End If
          Next intPosition

       End If

       IsCustomMaskChar = bolIsCustomMaskChar
    End Function

    Public Property Font() As System.Drawing.Font
        Get
            Font = txtTextBox.Font
        End Get
        Set(ByVal Value As System.Drawing.Font)
            txtTextBox.Font = Value
            ' A new font changes the inner box's height, so the control is resized to fit it.
            Call ResizeBox()
        End Set
    End Property

    Public Property ForeColor() As System.Drawing.Color
        Get
            ForeColor = txtTextBox.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            txtTextBox.ForeColor = Value
        End Set
    End Property

    Public Property Locked() As Boolean
        Get
            Locked = txtTextBox.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            txtTextBox.ReadOnly = Value
        End Set
    End Property

    Private pstrMask As String

    Public Property Mask() As String
        Get
            Mask = pstrMask
        End Get
        Set(ByVal Value As String)
            ' A non-empty mask also caps MaxLength at its length, and the Text reset redraws the
            ' empty mask through DefaultMask, so Mask "(###)" leaves "(   )" in an unfocused box.
            ' An empty mask leaves MaxLength as it was.
            pstrMask = Value
            If Len(pstrMask) > 0 Then
                MaxLength = Len(pstrMask)
            End If
            Text = ""
        End Set
    End Property

    ''' <summary>
    ''' MaxCharacters, MaxLength and TextLength are three names for the inner TextBox.MaxLength; the
    ''' fill-character code runs only when it is above 0.
    ''' </summary>
    Public Property MaxCharacters() As Integer
        Get
            MaxCharacters = txtTextBox.MaxLength
        End Get
        Set(ByVal Value As Integer)
            txtTextBox.MaxLength = Value
        End Set
    End Property

    Public Property MaxLength() As Integer
        Get
            MaxLength = txtTextBox.MaxLength
        End Get
        Set(ByVal Value As Integer)
            txtTextBox.MaxLength = Value
        End Set
    End Property


    Public Property Cursor() As system.Windows.Forms.Cursor
        Get
            Cursor = txtTextBox.Cursor
        End Get
        Set(ByVal Value As system.Windows.Forms.Cursor)
            txtTextBox.Cursor = Value
        End Set
    End Property

    Public Property PasswordChar() As String
        Get
            PasswordChar = txtTextBox.PasswordChar
        End Get
        Set(ByVal Value As String)
            ' A value longer than one character shows a message box and leaves the current
            ' password character unchanged.
            If (Len(Value) > 1) Then
                MsgBox("Invalid Property Value!", vbCritical, "Microsoft Visual Basic")
            Else
                txtTextBox.PasswordChar = Strings.Left(Value, 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Undoes fill padding, but only when UseFillChar is on and MaxLength is above 0. Without a
    ''' mask only trailing fill characters are cut ("ab__" gives "ab") and the scan stops at the
    ''' first other character; with a mask each fill character becomes a space, so "12-__" gives
    ''' "12-  " and the text keeps the mask's length.
    ''' </summary>
    Private Function RemoveFillChar(ByVal strText As String) As String
       Dim intPosition As Integer
       Dim intTEXT_LENGTH As Integer

       If UseFillChar And (MaxLength > 0) Then
          intTEXT_LENGTH = Len(strText)
          If Len(Mask) = 0 Then
             For intPosition = intTEXT_LENGTH To 1 Step -1
                If Mid$(strText, intPosition, 1) = FillChar Then
                   strText = Strings.Left(strText, intPosition - 1)
                Else
                   Exit For
                End If
             Next intPosition
          Else
             For intPosition = 1 To intTEXT_LENGTH
                If Mid$(strText, intPosition, 1) = FillChar Then
                   strText = Mid$(strText, 1, intPosition - 1) & " " & Mid$(strText, intPosition + 1)
                End If
             Next intPosition
          End If
       End If
       RemoveFillChar = strText
    End Function

    Public Property Text() As String
        Get
            ' The getter never returns fill characters; TextRaw reads the box as it stands.
            Text = RemoveFillChar(txtTextBox.Text)
        End Get
        Set(ByVal Value As String)
            ' Fill characters go into empty placeholders only while the box has focus; unfocused
            ' text shows spaces instead. Case styles other than MixedCase and its aliases then
            ' rewrite the masked text.
            txtTextBox.Text = DefaultMask(Value, pbolHasFocus)
            If CaseStyle > CaseStyleType.MixedCase Then
                txtTextBox.Text = DefaultCase(txtTextBox.Text)
            End If
        End Set
    End Property

    ''' <summary>
    ''' One ToolTip per control, created with the instance and disposed in ctlTextBox_Disposed.
    ''' </summary>
    Private ptipToolTip As New System.Windows.Forms.ToolTip()

    Public Property ToolTip() As String
        Get
            Dim toolTip1 As System.Windows.Forms.ToolTip = ptipToolTip

            ToolTip = toolTip1.GetToolTip(txtTextBox)
        End Get
        Set(ByVal Value As String)
            Dim toolTip1 As System.Windows.Forms.ToolTip = ptipToolTip

            ' Set up the ToolTip text for the Object.

            toolTip1.SetToolTip(txtTextBox, Value)
        End Set
    End Property

    Private pbolUseFillChar As Boolean

    Public Property UseFillChar() As Boolean
        Get
            UseFillChar = pbolUseFillChar
        End Get
        Set(ByVal Value As Boolean)
            pbolUseFillChar = Value
            ' Existing text is passed back through DefaultMask and the case style at once; turning
            ' the option off converts fill characters in masked text to spaces.
            Text = txtTextBox.Text
        End Set
    End Property

    ''' <summary>
    ''' Column indexes into the MaskChars table: column 0 holds the mask character, column 1 the
    ''' value ValidateMask passes through Utility.CC and searches for the typed character.
    ''' </summary>
    Private Const pMASKCHAR As Integer = 0
    Private Const pVALIDCHAR As Integer = 1

    ''' <summary>
    ''' Applies one key to masked text in place of the TextBox's own editing. Printable keys and
    ''' Backspace (8) are always set to 0 so the box does not insert them, and the text is rebuilt
    ''' and the caret placed explicitly; other codes pass through untouched.
    ''' </summary>
    Private Sub ValidateMask(ByRef KeyAscii As Integer)
       Dim intTotalMaskChars As Integer
       Dim intPosition As Integer
       Dim strMaskChar As String
       Dim bolValidChar As Boolean
       Dim intSelStart As Integer
       Dim intSelLength As Integer
       Dim strFill As String
       Dim strText As String
       Dim txtMask As System.Windows.Forms.TextBox

       txtMask = txtTextBox
       If Len(Mask) > 0 Then

          ' Code 127 is sent by txtTextBox_KeyDown for the Delete key: the selection, or the
          ' single character at the caret, is replaced by spaces and re-masked with fill, and the
          ' caret stays put.
          If KeyAscii = 127 Then
             pintLastKey = 0
             intSelStart = SelStart
             intSelLength = IIf(SelLength > 0, SelLength, 1)
             txtMask.Text = DefaultMask(Mid$(txtMask.Text, 1, intSelStart) & Space$(intSelLength) & Mid$(txtMask.Text, intSelStart + intSelLength + 1), True)
             SelStart = intSelStart
          ElseIf (KeyAscii >= 32 And KeyAscii <= 126) Or _
               (KeyAscii = 8) Then
             bolValidChar = False
             strFill = IIf(UseFillChar, FillChar, " ")
             strText = txtMask.Text
             intSelStart = SelStart
             intSelLength = 0
             ' Typing over a selection first blanks it, so even a rejected key clears the selected
             ' placeholders.
             If SelLength > 0 Then
                intSelLength = SelLength
                strText = Mid$(txtMask.Text, 1, intSelStart) & Space$(intSelLength) & Mid$(txtMask.Text, intSelStart + intSelLength + 1)
                strText = DefaultMask(strText, True)
             End If
             ' Backspace walks left past literal mask characters to the nearest placeholder, fills
             ' it and leaves the caret there. Example: Mask "(##)", text "(12)", caret 3 gives
             ' "(1_)" with fill "_" and caret 2. With no placeholder to the left the caret ends at
             ' 0 and the text is unchanged.
             If KeyAscii = 8 Then
                pintLastKey = 0
                While intSelStart > 0
                   intSelStart = intSelStart - 1
                   strMaskChar = Mid$(Mask, intSelStart + 1, 1)
                   If InStr("*%#UL?", strMaskChar) > 0 Or (IsCustomMaskChar(strMaskChar)) Then
                      strText = Mid$(strText, 1, intSelStart) & _
                                        strFill & _
                                        Mid$(strText, intSelStart + 2)
                      Exit While
                   End If
                End While
             Else
                ' Any other key scans right from the caret, skipping literal mask characters, and
                ' stops at the first placeholder to test the key against it; a custom mask char
                ' stops the scan before the increment, as each built-in case does with Exit While.
                ' Past the end of the mask nothing is valid and the key is dropped.
                While intSelStart < Len(Mask)
                   strMaskChar = Mid$(Mask, intSelStart + 1, 1)
                   If IsCustomMaskChar(strMaskChar) Then
                      If Not IsNothing(parrMaskChars) Then
                         intTotalMaskChars = UBound(parrMaskChars)
                         For intPosition = 0 To intTotalMaskChars
                            If parrMaskChars(intPosition, pMASKCHAR) = strMaskChar Then
                               ' The typed character must occur in the string Utility.CC returns
                               ' for this row's pVALIDCHAR column.
                               bolValidChar = InStr(Utility.CC(parrMaskChars(intPosition, pVALIDCHAR)), Chr(KeyAscii)) > 0
                               Exit While
                            End If
                         Next intPosition
                      End If
                   Else
                      Select Case strMaskChar
                         Case "*"
                            bolValidChar = True
                            Exit While
                         Case "%"
                            ' "%" accepts digits and "-"; "#" accepts those plus ".".
                            bolValidChar = (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 45
                            Exit While
                         Case "#"
                            bolValidChar = (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 45 Or KeyAscii = 46
                            Exit While
                         ' "U" and "L" accept letters of either case and convert them, so the
                         ' converted character is the one inserted.
                         Case "U"
                            bolValidChar = (KeyAscii >= 65 And KeyAscii <= 90)
                            If (bolValidChar = False) And (KeyAscii >= 97 And KeyAscii <= 122) Then
                               KeyAscii = KeyAscii - 32
                               bolValidChar = True
                            End If
                            Exit While
                         Case "L"
                            bolValidChar = (KeyAscii >= 97 And KeyAscii <= 122)
                            If (bolValidChar = False) And (KeyAscii >= 65 And KeyAscii <= 90) Then
                               KeyAscii = KeyAscii + 32
                               bolValidChar = True
                            End If
                            Exit While
                         Case "?"
                            ' "?" accepts only characters found in CharacterTable; an empty table
                            ' rejects every key.
                            bolValidChar = (InStr(CharacterTable, Chr(KeyAscii)) > 0)
                            Exit While
                      End Select
                      intSelStart = intSelStart + 1
                   End If
                End While
                ' A valid key overwrites the placeholder and the caret moves past it. Example:
                ' Mask "(###)", text "(   )", caret 0, key "5": "(" is skipped, position 1 accepts
                ' it, giving "(5  )" with the caret at 2. A rejected key leaves the text but still
                ' moves the caret onto the placeholder it was tested against.
                If bolValidChar Then
                   strText = Mid$(strText, 1, intSelStart) & Chr(KeyAscii) & Mid$(strText, intSelStart + 2)
                   intSelStart = intSelStart + 1
                End If
             End If
             txtMask.Text = strText
             SelStart = intSelStart
             KeyAscii = 0
          End If
       End If
    End Sub


    ''' <summary>
    ''' Alignment in effect before focus, restored on LostFocus.
    ''' </summary>
    Private pintSaveAlignment As Integer
    ''' <summary>
    ''' Last key seen by KeyDown (key code) or KeyPress (character code); TextChanged re-pads when
    ''' it is 8 or 46, the codes for Backspace and Delete, and resets it.
    ''' </summary>
    Private pintLastKey As Integer

    ''' <summary>
    ''' Guard for the focus reformat: it is cleared only while GotFocus calls txtTextBox.Focus(), so
    ''' focus events raised in that window skip the reformat.
    ''' </summary>
    Private pbolDoGotFocus As Boolean
    ''' <summary>
    ''' Two-dimensional table of custom mask characters, one row per character, indexed by pMASKCHAR
    ''' and pVALIDCHAR; Nothing means none.
    ''' </summary>
    Private parrMaskChars As Object

    Private Sub txtTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextBox.Enter
       ' Arms the one-time select-on-click in txtTextBox_Click.
       m_blnEnterCell = True
    End Sub
    ''' <summary>
    ''' True between GotFocus and LostFocus; the Text setter uses it to decide whether placeholders
    ''' get the fill character.
    ''' </summary>
    Private pbolHasFocus As Boolean

    Private Sub txtTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextBox.GotFocus
       Dim intTextLength As Integer
       pbolHasFocus = True
       If pbolDoGotFocus Then
          ' Editing is done left-aligned; the alignment is saved here and restored in LostFocus.
          pintSaveAlignment = Alignment
          Alignment = System.Windows.Forms.HorizontalAlignment.Left
          pbolDoGotFocus = False
          If (txtTextBox.Visible = True And txtTextBox.Enabled = True) Then
             txtTextBox.Focus()
          End If
          pbolDoGotFocus = True
          ' The length is taken before padding, so FocusSelect selects the text as it was before
          ' fill characters were added.
          intTextLength = Len(txtTextBox.Text)
          m_blnDontTriggerChange = True
          ' Reading Text strips any fill, AddFillChar pads unmasked text to MaxLength, and
          ' DefaultMask with True puts fill into empty placeholders; the flag keeps this rewrite
          ' from raising Change.
          txtTextBox.Text = DefaultMask(AddFillChar(Text), True)
          m_blnDontTriggerChange = False
          If FocusSelect Then
             SelStart = 0
             SelLength = intTextLength
          End If
       End If
       RaiseEvent GotFocus(UniqueID)
    End Sub

    ''' <summary>
    ''' For unmasked, fill-padded text, performs a printable keystroke itself: removes any
    ''' selection, strips the padding, inserts the character at the caret, passes the result through
    ''' Utility.PadRight with MaxLength and FillChar into the Text setter, then swallows the key.
    ''' Example: text "ab___", caret 2, key "c": the stripped "ab" becomes "abc" and the caret moves
    ''' to 3. When the stripped text is already MaxLength long, KeyAscii is left for the TextBox.
    ''' </summary>
    Private Sub AddedFillChar(ByRef KeyAscii As Integer)
       Dim intSelStart As Integer
       Dim intSelLength As Integer
       Dim strText As String
       Dim txtTemp As System.Windows.Forms.TextBox

       txtTemp = txtTextBox
       If UseFillChar And (MaxLength > 0) Then
          If (KeyAscii >= 32) And (KeyAscii <= 126) Then
             strText = txtTemp.Text
             intSelLength = 0
             If SelLength > 0 Then
                intSelLength = SelLength
                strText = Mid$(txtTemp.Text, 1, SelStart) & _
                                Mid$(txtTemp.Text, SelStart + intSelLength + 1)
             End If
             strText = RemoveFillChar(strText)
             If (Len(strText) + 1) <= MaxLength Then
                intSelStart = SelStart
                strText = Mid$(strText, 1, intSelStart) & Chr(KeyAscii) & Mid$(strText, intSelStart + 1)
                If Len(strText) > intSelStart Then
                   intSelStart = intSelStart + 1
                Else
                   intSelStart = Len(strText)
                End If
                Text = Utility.PadRight(strText, MaxLength, FillChar)
                SelStart = intSelStart
                KeyAscii = 0
             End If
          End If
       End If
    End Sub

    ''' <summary>
    ''' Only unmasked text with UseFillChar on and MaxLength above 0 is padded; masked text gets its
    ''' fill from DefaultMask instead.
    ''' </summary>
    Private Function AddFillChar(ByVal strText As String) As String
       If Len(Mask) = 0 Then
          If UseFillChar And (MaxLength > 0) Then
             AddFillChar = Utility.PadRight(strText, MaxLength, FillChar)
          Else
             AddFillChar = strText
          End If
       Else
          AddFillChar = strText
       End If
    End Function

    Private Sub ResizeBox()
        ' Stretches the inner TextBox over the whole control, with Max clamping negative sizes to
        ' 0; if the box keeps a larger height than the control, the control grows to it.
        txtTextBox.SetBounds(0, 0, CInt(Max(Me.Width, 0)), CInt(Max(Me.Height, 0)))
        If Me.Height < txtTextBox.Height Then
            Me.Height = txtTextBox.Height
        End If
    End Sub

    ''' <summary>
    ''' Returns the larger of two values, the first when they are equal; the comparison is
    ''' late-bound on Object.
    ''' </summary>
    Public Function Max(ByVal varValue1 As Object, ByVal varValue2 As Object) As Object
       ' find the maximum value of the two
       Max = varValue1
       If varValue2 > varValue1 Then
          Max = varValue2
       End If
    End Function

    ''' <summary>
    ''' Each default is assigned through its property so the inner TextBox receives it; setters such
    ''' as CaseStyle, Mask and UseFillChar also re-run the Text setter along the way.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim newFont As System.Drawing.Font
        newFont = New System.Drawing.Font("MicroSoft Sans Serif", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        pintSaveAlignment = 0
        Alignment = System.Windows.Forms.HorizontalAlignment.Left
        BackColor = System.Drawing.SystemColors.Window
        BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        CaseStyle = CaseStyleType.MixedCase
        CharacterTable = ""
        Enabled = True
        FillChar = "_"
        FocusSelect = False
        Font = newFont
        ForeColor = System.Drawing.SystemColors.WindowText
        Locked = False
        Mask = ""
        MaskChars = Nothing
        MaxLength = 0
        MultiLine = False
        PasswordChar = ""
        Text = ""
        ToolTip = ""
        UseFillChar = False
        pintLastKey = 0
        ' Focus reformatting is enabled from the start.
        pbolDoGotFocus = True
        parrMaskChars = Nothing
        pbolHasFocus = False
        m_blnDontTriggerChange = False
        MultiLine = False
    End Sub

    ''' <summary>
    ''' Set around internal rewrites of the box so txtTextBox_TextChanged does not raise Change for
    ''' them.
    ''' </summary>
    Private m_blnDontTriggerChange As Boolean

    Private Sub ctlTextBox_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ptipToolTip.Dispose()
    End Sub

    Public Sub Unload()
        ' Disposes only the inner TextBox; the control itself and its ToolTip remain until the
        ' control is disposed.
        txtTextBox.Dispose()
    End Sub

    Private Sub UserControl_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Call ResizeBox()
    End Sub

    ''' <summary>
    ''' Expects the two-dimensional layout described at parrMaskChars; IsCustomMaskChar and
    ''' ValidateMask read the stored value directly.
    ''' </summary>
    Public Property MaskChars As Object
        Get
            MaskChars = parrMaskChars
        End Get
        Set(ByVal Value As Object)
            parrMaskChars = Value
        End Set
    End Property

    Public Property TextLength() As Integer
        Get
            TextLength = txtTextBox.MaxLength
        End Get
        Set(ByVal Value As Integer)
            txtTextBox.MaxLength = Value
        End Set
    End Property

    Public Property CaseStyle() As CaseStyleType
        Get
            CaseStyle = pintCaseStyle
        End Get
        Set(ByVal Value As CaseStyleType)
            pintCaseStyle = Value
            ' Re-assigning Text converts the current contents to the new style at once; MixedCase
            ' leaves the existing casing as it is.
            Text = txtTextBox.Text
        End Set
    End Property

    Public Property TextColor() As System.Drawing.Color
        Get
            TextColor = txtTextBox.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            txtTextBox.ForeColor = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the box including fill characters; the setter formats exactly like Text.
    ''' </summary>
    Public Property TextRaw() As String
        Get
            TextRaw = txtTextBox.Text
        End Get
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property
   ''' <summary>
   ''' Caret and selection are zero-based, as in TextBox, while the mask code indexes text with
   ''' 1-based Mid, hence the +1 offsets there.
   ''' </summary>
   Public Property SelStart As Integer
      Get
         Return txtTextBox.SelectionStart
      End Get
      Set(value As Integer)
         txtTextBox.SelectionStart = value
      End Set
   End Property

   Public Property SelLength As Integer
      Get
         Return txtTextBox.SelectionLength
      End Get
      Set(value As Integer)
         txtTextBox.SelectionLength = value
      End Set
   End Property

   Public Property SelText As String
      Get
         Return txtTextBox.SelectedText
      End Get
      Set(value As String)
         txtTextBox.SelectedText = value
      End Set
   End Property


   Private m_blnEnterCell As Boolean = False
    Private Sub txtTextBox_Click(sender As Object, e As EventArgs) Handles txtTextBox.Click
       If m_blnEnterCell Then
          ' On the first click after entering, selects Len(Trim(text)) characters from position 0;
          ' later clicks leave the selection to the TextBox.
          txtTextBox.Select(0, Len(Trim(txtTextBox.Text)))
          m_blnEnterCell = False
       End If
       RaiseEvent Click(UniqueID)
    End Sub

    Private Sub txtTextBox_TextChanged(sender As Object, e As EventArgs) Handles txtTextBox.TextChanged
       Dim intSelStart As Integer

       ' After Backspace or Delete the text is re-padded with fill characters; pintLastKey is
       ' reset first because assigning Text raises TextChanged again.
       If pintLastKey = 46 Or pintLastKey = 8 Then
          pintLastKey = 0
          intSelStart = SelStart
          Me.Text = AddFillChar(Text)
          ' The caret is put back because assigning Text resets it.
          SelStart = intSelStart
       End If
       If Not m_blnDontTriggerChange Then RaiseEvent Change(UniqueID)
    End Sub

    Private Sub txtTextBox_DoubleClick(sender As Object, e As EventArgs) Handles txtTextBox.DoubleClick
        RaiseEvent DblClick(UniqueID)
    End Sub

    Private Sub txtTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTextBox.KeyDown
       ' pintLastKey is read by TextChanged. With a mask, Delete then goes through ValidateMask,
       ' which clears pintLastKey and blanks the placeholders at the caret itself, so the text
       ' keeps the mask's length.
       pintLastKey = e.KeyCode
       RaiseEvent KeyDown(UniqueID, e)
       If Len(Mask) > 0 And e.KeyCode = Keys.Delete Then
          ValidateMask(127)
          e.Handled = True
       End If
    End Sub

    Private Sub txtTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTextBox.KeyPress

       pintLastKey = Asc(e.KeyChar)
       Dim iAscii As Integer = Asc(e.KeyChar)
       ' Order matters: case style first, then the host's KeyPress handler may change or zero the
       ' key, then the mask or fill handling acts on the result.
       iAscii = CheckCaseStyle(iAscii, txtTextBox.Text, SelStart)
       RaiseEvent KeyPress(UniqueID, iAscii)


       If Len(Mask) > 0 Then
          Call ValidateMask(iAscii)
       Else
          Call AddedFillChar(iAscii)
       End If
       ' 0 means the key was consumed or rejected above; otherwise the possibly converted
       ' character replaces the one typed.
       If iAscii = 0 Then
          e.KeyChar = Chr(0)
          e.Handled = True
       Else
          e.KeyChar = Chr(iAscii)
       End If
    End Sub

    Private Sub txtTextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles txtTextBox.KeyUp
       Dim strMaskChar As String

       ' If the caret lands on a literal mask character it is pushed off: leftwards for the Left
       ' key, rightwards for any other key, until it reaches a placeholder or an end of the text.
       ' Example: with Mask "(###)", Home leaves the caret before "(" and it moves to 1.
       strMaskChar = Mid$(txtTextBox.Text, txtTextBox.SelectionStart + 1, 1)
       While InStr(Mask, strMaskChar) > 0 And (txtTextBox.SelectionStart < Len(txtTextBox.Text)) And InStr("*%#UL?", strMaskChar) = 0 And Not (IsCustomMaskChar(strMaskChar))
          If e.KeyCode = Keys.Left Then
             txtTextBox.SelectionStart = txtTextBox.SelectionStart - 1
             If txtTextBox.SelectionStart >= 1 Then
                strMaskChar = Mid$(txtTextBox.Text, txtTextBox.SelectionStart + 1, 1)
             Else
                Exit While
             End If
          Else
             txtTextBox.SelectionStart = txtTextBox.SelectionStart + 1
             strMaskChar = Mid$(txtTextBox.Text, txtTextBox.SelectionStart + 1, 1)
          End If
       End While
       RaiseEvent KeyUp(UniqueID, e.KeyCode, CInt(e.Shift))
    End Sub

    Private Sub txtTextBox_LostFocus(sender As Object, e As EventArgs) Handles txtTextBox.LostFocus
       pbolHasFocus = False
       ' Strips the fill padding without raising Change and restores the alignment saved on
       ' GotFocus, unless this LostFocus comes during the focus call inside GotFocus.
       If pbolDoGotFocus Then
          m_blnDontTriggerChange = True
          txtTextBox.Text = RemoveFillChar(txtTextBox.Text)
          m_blnDontTriggerChange = False
          Alignment = pintSaveAlignment
       End If
       RaiseEvent LostFocus(UniqueID)
    End Sub

    Private Sub txtTextBox_MouseMove(sender As Object, e As MouseEventArgs) Handles txtTextBox.MouseMove
        RaiseEvent MouseMove(UniqueID, e.Button, e.X, e.Y)
    End Sub

    Private Sub txtTextBox_MouseUp(sender As Object, e As MouseEventArgs) Handles txtTextBox.MouseUp
        RaiseEvent MouseUp(UniqueID, e.Button, e.X, e.Y)
    End Sub

    Private Sub txtTextBox_MouseDown(sender As Object, e As MouseEventArgs) Handles txtTextBox.MouseDown
        RaiseEvent MouseDown(UniqueID, e.Button, e.X, e.Y)
    End Sub
End Class
