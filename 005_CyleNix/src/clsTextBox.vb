' Extends the Windows Forms text box with input masks, fill-character padding and case conversion,
' and re-raises its events with UniqueID as the first argument. A keystroke goes from KeyDown,
' which routes Delete to ValidateMask when a mask is set, to KeyPress. KeyPress applies
' CheckCaseStyle, lets KeyPress handlers change the code, then passes it to ValidateMask or,
' without a mask, to AddedFillChar; a resulting 0 swallows the key. The shadowed Text formats on
' set and strips fill characters on get. GotFocus pads and LostFocus strips, while pintLastKey,
' pbolHasFocus and m_blnDontTriggerChange carry state between handlers.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms

''' <summary>
''' Members with base names such as Text, SelStart or Font are Shadows, not overrides, so a
''' reference typed as TextBox reaches the base members and skips this class's formatting.
''' </summary>
Public Class clsTextBox
    Inherits TextBox

    ''' <summary>
    ''' Passed as the first argument of every event this class raises, so one handler serving
    ''' several boxes can tell which one fired; the class does not read it otherwise.
    ''' </summary>
    Public UniqueID As Object

#Region "Events"

    Event Change (ByVal UniqueID As Object)
    Event Click (ByVal UniqueID As Object)
    Event DblClick (ByVal UniqueID As Object)
    Event GotFocus (ByVal UniqueID As Object)
    Event KeyDown (ByVal UniqueID As Object, ByRef e As KeyEventArgs)
    ''' <summary>
    ''' KeyAscii is ByRef, so KeyPress handlers may replace the code, or set it to 0 to swallow the
    ''' key, before the mask or fill logic sees it.
    ''' </summary>
    Event KeyPress (ByVal UniqueID As Object, ByRef KeyAscii As Integer)
    ''' <summary>
    ''' Shift arrives as CInt of a Boolean, so it is -1 while Shift is held and 0 otherwise, not a
    ''' modifier bit mask.
    ''' </summary>
    Event KeyUp (ByVal UniqueID As Object, ByVal KeyCode As Integer, ByVal Shift As Integer)
    Event LostFocus (ByVal UniqueID As Object)
    Event MouseDown (ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Event MouseMove (ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Event MouseUp (ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)

#End Region


    ''' <summary>
    ''' MixedCase is 0 and leaves input untouched; the Text setter re-cases only for values above 0.
    ''' The last four names are aliases sharing the values of UpperCase, ProperCase and FirstCap.
    ''' </summary>
    Public Enum CaseStyleType
        MixedCase
        UpperCase
        LowerCase
        ProperCase
        FirstCap
        Upper = UpperCase
        Proper = ProperCase
        FirstProper = FirstCap
        FirstCharacter = FirstCap
    End Enum

    ''' <summary>
    ''' Holds a CaseStyleType value; CaseStyle converts it to and from the enum implicitly under
    ''' Option Strict Off.
    ''' </summary>
    Private pintCaseStyle As Integer
    Private pstrCharacterTable As String
    ''' <summary>
    ''' At most one character, because the FillChar setter cuts longer values; RemoveFillChar and
    ''' DefaultMask compare it with single characters of the text.
    ''' </summary>
    Private pstrFillChar As String
    Private pbolFocusSelect As Boolean
    ''' <summary>
    ''' Each character is either a placeholder (*, %, #, U, L, ? or a custom character from
    ''' parrMaskChars) that takes one typed character, or a literal that is shown as is and skipped
    ''' by the caret.
    ''' </summary>
    Private pstrMask As String
    Private pbolUseFillChar As Boolean
    ''' <summary>
    ''' Column indexes into parrMaskChars: column 0 holds a custom mask character, column 1 the
    ''' value that, after Utility.CC, is searched for the typed character.
    ''' </summary>
    Private Const pMASKCHAR As Integer = 0
    Private Const pVALIDCHAR As Integer = 1
    ''' <summary>
    ''' Expected as a two-dimensional array whose first dimension is the row, since UBound gives the
    ''' last row index; Nothing means no custom mask characters.
    ''' </summary>
    Private parrMaskChars As Object


    Public Shadows Property ContextMenuStrip As ContextMenuStrip
        Get

            Return MyBase.ContextMenuStrip

        End Get
        Set(value As ContextMenuStrip)

            MyBase.ContextMenuStrip = value

        End Set
    End Property

    ''' <summary>
    ''' Maps to TextAlign; GotFocus forces it to Left while editing and LostFocus restores the saved
    ''' value.
    ''' </summary>
    Public Property Alignment As System.Windows.Forms.HorizontalAlignment
        Get

            Return MyBase.TextAlign

        End Get
        Set(ByVal value As System.Windows.Forms.HorizontalAlignment)

            MyBase.TextAlign = value

        End Set
    End Property


    ''' <summary>
    ''' Returns the key code after applying CaseStyle to a character typed at zero-based caret
    ''' intSelStart in strText, and appends the resulting character to r_strText so DefaultCase can
    ''' rebuild a whole string. Only ASCII letters are shifted, by 32; MixedCase and non-letters
    ''' come back unchanged.
    ''' </summary>
    Private Function CheckCaseStyle(ByVal KeyAscii As Integer, ByVal strText As String, ByVal intSelStart As Integer, Optional ByRef r_strText As String = "") As Integer

        Dim bolUpper As Boolean
        Dim arrWords(8) As String
        Dim intLoop As Integer
        Dim strKeyWord As String
        Dim intLastSpacePos As Integer
        Dim intKeyWords As Integer

        ' Short words that ProperCase turns back to lower case when a space is typed after them.
        arrWords(0) = "IS"
        arrWords(1) = "THE"
        arrWords(2) = "THAT"
        arrWords(3) = "OR"
        arrWords(4) = "EITHER"
        arrWords(5) = "AND"
        arrWords(6) = "AS"
        arrWords(7) = "A"
        arrWords(8) = "OF"

        Select Case CaseStyle
            Case CaseStyleType.UpperCase
                If KeyAscii >= Asc("a") And KeyAscii <= Asc("z") Then
                    KeyAscii = KeyAscii - 32
                End If
            Case CaseStyleType.LowerCase
                If KeyAscii >= Asc("A") And KeyAscii <= Asc("Z") Then
                    KeyAscii = KeyAscii + 32
                End If
            Case CaseStyleType.FirstCap
                ' Only the first character of the whole text is capitalised; later word starts are
                ' left as typed.
                If intSelStart = 0 Then
                    If KeyAscii >= Asc("a") And KeyAscii <= Asc("z") Then
                        KeyAscii = KeyAscii - 32
                    End If
                End If
            Case CaseStyleType.ProperCase
                If intSelStart = 0 Then
                    bolUpper = True
                Else
                    ' Mid$ is one-based, so position intSelStart is the character just left of the
                    ' caret. A letter is capitalised after a space, an apostrophe, or when the two
                    ' characters ending there are "Mc": with "Joe Mc" and caret 6 the start is 5,
                    ' Mid$ gives "Mc", and the next letter becomes upper case.
                    If Mid$(strText, intSelStart, 1) = " " Or Mid$(strText, intSelStart, 1) = "'" Or Mid$(strText, IIf(intSelStart - 1 > 1, intSelStart - 1, 1), 2) = "Mc" Then
                        bolUpper = True
                    Else
                        ' For a typed space, InStrRev finds the last space at or before the caret
                        ' and the word between it and the caret is compared, upper-cased, with
                        ' arrWords. With "Tom Of" and caret 6 the space is at 4, the word is "OF",
                        ' so the text becomes "Tom of" and the caret is put back at 6. A first
                        ' word has no space before it and is never lowered.
                        If KeyAscii = Keys.Space Then
                            intLastSpacePos = InStrRev(strText, " ", intSelStart)
                            If intLastSpacePos > 0 Then
                                strKeyWord = UCase(Mid$(strText, intLastSpacePos + 1, intSelStart - intLastSpacePos))
                                intKeyWords = UBound(arrWords)
                                For intLoop = 0 To intKeyWords
                                    If arrWords(intLoop) = strKeyWord Then
                                        MyBase.Text = Strings.Left(strText, intLastSpacePos) & LCase$(arrWords(intLoop)) & Mid$(strText, intSelStart + 1)
                                        ' r_strText is reset to the text up to and including the
                                        ' lowered word, which is what DefaultCase continues
                                        ' building from.
                                        r_strText = Strings.Left(strText, intLastSpacePos) & LCase$(arrWords(intLoop))
                                        Me.Select(intSelStart, 0)
                                        Exit For

                                    End If

                                Next

                            End If

                        End If

                    End If

                End If

                If KeyAscii >= Asc("a") And KeyAscii <= Asc("z") And bolUpper Then

                    KeyAscii = KeyAscii - 32

                End If

        End Select

        ' Runs for every style, so characters that were not converted are still copied into
        ' r_strText.
        r_strText = r_strText & Chr(KeyAscii)

        Return KeyAscii

    End Function
    ''' <summary>
    ''' Re-cases a whole string by feeding its characters one by one through CheckCaseStyle, each
    ''' judged against the characters already converted. With ProperCase, "joe mcdonald" becomes
    ''' "Joe McDonald": j is at position 0, m follows a space, c follows "M" and stays, d follows
    ''' "Mc".
    ''' </summary>
    Private Function DefaultCase(ByVal strText As String) As String

        Dim intLength As Integer
        Dim intPos As Integer
        Dim strFormatted As String

        strFormatted = ""

        intLength = Len(strText)
        For intPos = 1 To intLength

            ' Each character is run through the typing rules as if typed at its own position, after
            ' the characters already converted.
            CheckCaseStyle(Asc(Mid$(strText, intPos, 1)), strFormatted, intPos - 1, strFormatted)

        Next

        Return strFormatted

    End Function

    ''' <summary>
    ''' Lays strText over the mask position by position and returns a string exactly as long as the
    ''' mask. Literal positions take the mask character, dropping the text's character there;
    ''' placeholder positions take the trimmed text character, or the fill when blank. With mask
    ''' "##/##", text "12" and fill "_" in use the result is "12/__", otherwise "12/  ". An empty
    ''' mask returns strText unchanged.
    ''' </summary>
    Public Function DefaultMask(ByVal strText As String, ByVal bolUseFill As Boolean) As String

        Dim intLength As Integer

        If Len(Mask) > 0 Then

            Dim intPos As Integer
            Dim strFillChar As String
            Dim strChar As String
            Dim strPlaceHolder As String
            Dim strFormatted As String

            ' Blanks get FillChar only when the caller asks (bolUseFill, which the Text setter
            ' passes as pbolHasFocus) and UseFillChar is on; otherwise they become spaces.
            strFillChar = CStr(IIf(UseFillChar And bolUseFill, FillChar, " "))

            strFormatted = ""

            intLength = Len(Mask)
            For intPos = 1 To intLength

                strChar = Mid$(Mask, intPos, 1)

                If InStr("*%#UL?", strChar) = 0 And Not IsCustomMaskChar(strChar) Then

                    strFormatted = strFormatted & strChar

                Else

                    strPlaceHolder = Trim$(Mid$(strText, intPos, 1))

                    ' With fill switched off, fill characters already in the text become spaces;
                    ' with fill on but not requested they are kept.
                    If strPlaceHolder = FillChar And UseFillChar = False Then
                        strPlaceHolder = " "
                    End If

                    strFormatted = strFormatted & IIf(Len(strPlaceHolder) = 0, strFillChar, strPlaceHolder)

                End If

            Next

            Return strFormatted

        Else

            Return strText

        End If

    End Function

    Public Shadows Property BackColor As System.Drawing.Color

        Get

            Return MyBase.BackColor

        End Get

        Set(ByVal value As System.Drawing.Color)

            MyBase.BackColor = value

        End Set

    End Property


    Public Shadows Property BorderStyle As System.Windows.Forms.BorderStyle

        Get

            Return MyBase.BorderStyle

        End Get

        Set(ByVal value As System.Windows.Forms.BorderStyle)

            MyBase.BorderStyle = value

        End Set

    End Property

    ''' <summary>
    ''' Set of characters a ? placeholder accepts; with an empty table every key at a ? position is
    ''' rejected.
    ''' </summary>
    Public Property CharacterTable As String

        Get

            Return pstrCharacterTable

        End Get

        Set(ByVal value As String)

            pstrCharacterTable = value

        End Set

    End Property

    ''' <summary>
    ''' Overlays each non-space character of strTextDefault onto strMask at the same position,
    ''' leaving the rest: mask "##/##" with default " 5" gives "#5/##". If either argument is empty,
    ''' strMask is returned as given.
    ''' </summary>
    Private Function CheckTextDefault(ByVal strMask As Object, ByVal strTextDefault As Object) As String

        If Len(strTextDefault) > 0 And Len(strMask) > 0 Then
            Dim intLength As Integer
            intLength = Len(strTextDefault)

            For intLength = 1 To Len(strTextDefault)
                Dim strChar As String
                Dim intPos As Integer
                strChar = Mid$(strTextDefault, intLength, 1)
                If strChar <> " " Then
                    intPos = intLength
                    strMask = Mid$(strMask, 1, intPos - 1) & Mid$(strTextDefault, intLength, 1) & Mid$(strMask, intPos + 1)
                End If
            Next intLength

        End If

        Return strMask

    End Function


    Public Shadows Property Enabled As Boolean

        Get

            Return MyBase.Enabled

        End Get

        Set(ByVal value As Boolean)

            MyBase.Enabled = value

        End Set

    End Property
    Private m_blnMultiLine As Boolean = False
    ''' <summary>
    ''' The getter reports the value last set here instead of reading the base property back; the
    ''' setter keeps both in step.
    ''' </summary>
    Public Overrides Property Multiline As Boolean

        Get

            Return m_blnMultiLine

        End Get

        Set(ByVal value As Boolean)

            MyBase.Multiline = value

            m_blnMultiLine = value

        End Set

    End Property

    Public Property FillChar As String

        Get

            Return pstrFillChar

        End Get

        Set(ByVal value As String)

            pstrFillChar = Strings.Left(value, 1)

        End Set

    End Property

    ''' <summary>
    ''' When true, GotFocus selects the original text right after padding it.
    ''' </summary>
    Public Property FocusSelect As Boolean

        Get

            Return pbolFocusSelect

        End Get

        Set(ByVal value As Boolean)

            pbolFocusSelect = value

        End Set

    End Property


    ''' <summary>
    ''' Scans column pMASKCHAR over every row of parrMaskChars and stops at the first match; with no
    ''' custom characters set it returns False.
    ''' </summary>
    Private Function IsCustomMaskChar(ByVal strMaskChar As String) As Boolean

        Dim intLength As Integer
        Dim intPos As Integer
        Dim bolCustomMaskChar As Boolean

        bolCustomMaskChar = False

        If Not IsNothing(parrMaskChars) Then

            intLength = UBound(parrMaskChars)

            For intPos = 0 To intLength

                If strMaskChar = parrMaskChars(intPos, pMASKCHAR) Then

                    bolCustomMaskChar = True

                    Exit For

                End If

            Next

        End If

        Return bolCustomMaskChar

    End Function

    Public Shadows Property Font As System.Drawing.Font

        Get

            Return MyBase.Font

        End Get

        Set(ByVal value As System.Drawing.Font)

            MyBase.Font = value

        End Set

    End Property

    Public Shadows Property ForeColor As System.Drawing.Color

        Get

            Return MyBase.ForeColor

        End Get

        Set(ByVal value As System.Drawing.Color)

            MyBase.ForeColor = value

        End Set

    End Property

    ''' <summary>
    ''' Maps to ReadOnly.
    ''' </summary>
    Public Shadows Property Locked As Boolean

        Get

            Return Me.ReadOnly

        End Get

        Set(ByVal value As Boolean)

            Me.ReadOnly = value

        End Set

    End Property

    ''' <summary>
    ''' A non-empty mask sets MaxLength to its length, so each text position lines up with one mask
    ''' character; an empty mask leaves MaxLength as it was. The text is then cleared through the
    ''' shadowed Text setter, which lays an empty string over the new mask, giving literals and
    ''' blanks.
    ''' </summary>
    Public Property Mask As String

        Get

            Return pstrMask

        End Get

        Set(ByVal value As String)

            pstrMask = value

            If Len(pstrMask) > 0 Then MaxLength = Len(pstrMask)

            Me.Text = ""

        End Set

    End Property


    ''' <summary>
    ''' Second name for the base MaxLength, which the MaxLength override below also reads and
    ''' writes.
    ''' </summary>
    Public Shadows Property MaxCharacters As Integer

        Get

            Return MyBase.MaxLength

        End Get

        Set(ByVal value As Integer)

            MyBase.MaxLength = value

        End Set

    End Property

    Public Overrides Property MaxLength As Integer

        Get

            Return MyBase.MaxLength

        End Get

        Set(ByVal value As Integer)

            MyBase.MaxLength = value

        End Set

    End Property

    Public Shadows Property Cursor As System.Windows.Forms.Cursor

        Get

            Return MyBase.Cursor

        End Get

        Set(ByVal value As System.Windows.Forms.Cursor)

            MyBase.Cursor = value

        End Set

    End Property


    ''' <summary>
    ''' A value longer than one character shows a message box and leaves the current setting
    ''' unchanged.
    ''' </summary>
    Public Shadows Property PasswordChar As String

        Get

            Return MyBase.PasswordChar

        End Get

        Set(ByVal value As String)

            If Len(value) > 1 Then

                MsgBox("Invalid Property Value!", MsgBoxStyle.Critical, "Microsoft Visual Basic")

            Else

                MyBase.PasswordChar = Strings.Left(value, 1)

            End If

        End Set

    End Property


    ''' <summary>
    ''' Undoes padding only when UseFillChar is on and MaxLength is positive. Without a mask only
    ''' the trailing run of fill characters is cut, so "a_b__" becomes "a_b". With a mask every fill
    ''' character becomes a space so positions still match the mask: "12/__" becomes "12/  ".
    ''' </summary>
    Private Function RemoveFillChar(ByVal strText As String) As String

        If UseFillChar And MaxLength > 0 Then
            Dim intPos As Integer
            Dim intLength As Integer
            intLength = Len(strText)
            If Len(Mask) = 0 Then
                For intPos = intLength To 1 Step -1
                    If Mid$(strText, intPos, 1) = FillChar Then
                        strText = Strings.Left(strText, intPos - 1)
                    Else
                        Exit For
                    End If
                Next
            Else
                For intPos = 1 To intLength
                    If Mid$(strText, intPos, 1) = FillChar Then
                        strText = Mid$(strText, 1, intPos - 1) & " " & Mid$(strText, intPos + 1)
                    End If
                Next
            End If
        End If

        Return strText

    End Function

    ''' <summary>
    ''' Reading strips fill characters, while TextRaw returns the padded base text. Writing lays the
    ''' value over the mask, padding only while focused, then re-cases it for any style but
    ''' MixedCase; that re-casing reads this getter, so it works on text with fill characters
    ''' removed.
    ''' </summary>
    Public Shadows Property Text As String
        Get
            Return RemoveFillChar(MyBase.Text)
        End Get
        Set(value As String)
            MyBase.Text = DefaultMask(value, pbolHasFocus)
            If CInt(CaseStyle) > 0 Then MyBase.Text = DefaultCase(Me.Text)
        End Set
    End Property


    Public Shadows Property ToolTip As String

        Get

            Dim tt As New System.Windows.Forms.ToolTip

            Return tt.GetToolTip(Me)

        End Get

        Set(ByVal value As String)

            Dim tt As New System.Windows.Forms.ToolTip

            tt.SetToolTip(Me, value)

        End Set

    End Property

    ''' <summary>
    ''' Reassigning the raw base text through the Text setter re-pads or un-pads what is already
    ''' shown.
    ''' </summary>
    Public Property UseFillChar As Boolean

        Get

            Return pbolUseFillChar

        End Get

        Set(ByVal value As Boolean)

            pbolUseFillChar = value

            Text = MyBase.Text

        End Set

    End Property

    ''' <summary>
    ''' Handles a keystroke against Mask by rewriting the text itself; printable keys and Backspace
    ''' end with KeyAscii set to 0, so the base control never inserts them. Typed characters
    ''' overwrite mask positions rather than insert, and any other key is left untouched for the
    ''' base control.
    ''' </summary>
    Private Sub ValidateMask(ByRef KeyAscii As Integer)

        Dim intLength As Integer
        Dim intSubLength As Integer
        Dim intPos As Integer
        Dim intSubPos As Integer
        Dim bolValidateOK As Boolean

        ' Inside this With block .Text is the base text box's raw, padded Text, because the
        ' class's Text only shadows it; unqualified SelStart and SelLength still go to this class.
        With CType(Me, TextBox)

            If Len(Mask) > 0 Then

                ' A Delete passed on from KeyDown as 127 (ASCII DEL, unlike the period's 46, which
                ' is also the Delete key code) clears pintLastKey so TextChanged does not re-pad,
                ' and blanks the selection, or the character at the caret, in place so that later
                ' characters keep their mask positions.
                If KeyAscii = 127 Then

                    pintLastKey = 0

                    intPos = SelStart
                    intLength = IIf(SelLength > 0, SelLength, 1)
                    ' With mask "##/##", text "12/34", caret 1 and no selection, the second
                    ' character is replaced by a space, giving "1 /34", which DefaultMask turns
                    ' into "1_/34" when UseFillChar is on.
                    .Text = DefaultMask(Mid$(.Text, 1, intPos) & Space$(intLength) & Mid$(.Text, intPos + intLength + 1), True)
                    SelStart = intPos

                Else

                    ' Only printable ASCII (32 to 126) and Backspace are processed; other control
                    ' codes leave KeyAscii as it was.
                    If KeyAscii >= Keys.Space And KeyAscii <= 126 Or KeyAscii = Keys.Back Then

                        bolValidateOK = False

                        Dim strFillChar As String
                        Dim strMaskChar As String
                        Dim strText As String

                        'Display the fill character or a space as the default value
                        strFillChar = CStr(IIf(UseFillChar, FillChar, " "))

                        'Text in its current condition
                        strText = .Text

                        'The current cursor position
                        intPos = SelStart

                        'If there is a selection, then the subsequent entry replaces it
                        intLength = 0
                        If SelLength > 0 Then
                            'No need to increment the SelStart cursor position here

                            intLength = SelLength

                            'Remove the selection
                            strText = Mid$(.Text, 1, intPos) & Space$(intLength) & Mid$(.Text, intPos + intLength + 1)

                            'Return the formatted string
                            strText = DefaultMask(strText, True)

                        End If

                        ' Backspace walks left from the caret to the nearest placeholder and
                        ' blanks it, skipping literals. With mask "##/##", text "12/3_" and caret
                        ' 3, mask position 3 is the literal "/", so position 2 is blanked to give
                        ' "1_/3_" and the caret ends at 1. At caret 0 nothing is blanked.
                        If KeyAscii = Keys.Back Then

                            pintLastKey = 0

                            Do While intPos > 0

                                intPos = intPos - 1

                                strMaskChar = Mid$(Mask, intPos + 1, 1)

                                If InStr("*%#UL?", strMaskChar) > 0 Or IsCustomMaskChar(strMaskChar) Then

                                    strText = Mid$(strText, 1, intPos) & strFillChar & Mid$(strText, intPos + 2)

                                    Exit Do

                                End If

                            Loop

                        Else

                            'Validate pressed key against mask

                            Do While intPos < Len(Mask)

                                ' Custom characters are checked before the built-in ones, so a
                                ' custom entry using a built-in letter takes precedence. Literals
                                ' fall through the Select and advance intPos, so the key is tried
                                ' against the first placeholder at or right of the caret, and
                                ' every placeholder ends the loop whether or not it accepts. At or
                                ' past the mask end the loop does not run and the key is dropped.
                                strMaskChar = Mid$(Mask, intPos + 1, 1)

                                If IsCustomMaskChar(strMaskChar) Then
                                    'Does control contain any custom mask characters

                                    If IsNothing(parrMaskChars) = False Then

                                        intSubLength = UBound(parrMaskChars)

                                        For intSubPos = 0 To intSubLength

                                            'Check if mask character used is a custom one
                                            If parrMaskChars(intSubPos, pMASKCHAR) = strMaskChar Then

                                                'Check input valid for mask
                                                bolValidateOK = (InStr(Utility.CC(parrMaskChars(intSubPos, pVALIDCHAR)), Chr(KeyAscii)) > 0)

                                                Exit Do

                                            End If

                                        Next

                                    End If

                                Else

                                    Select Case strMaskChar

                                        ' Accepts any printable character, including space.
                                        Case "*"
                                            'Ignore masking
                                            bolValidateOK = True

                                            Exit Do

                                        Case "%"
                                            'Number Only
                                            bolValidateOK = (KeyAscii >= Asc("0") And KeyAscii <= Asc("9")) Or (KeyAscii = Asc("-"))

                                            Exit Do

                                        Case "#"
                                            'Number Only plus special characters
                                            bolValidateOK = (KeyAscii >= Asc("0") And KeyAscii <= Asc("9")) Or (KeyAscii = Asc("-")) Or (KeyAscii = Asc("."))

                                            Exit Do

                                        Case "U"
                                            'A through Z Forced Upper Case
                                            bolValidateOK = (KeyAscii >= Asc("A") And KeyAscii <= Asc("Z"))

                                            If bolValidateOK = False And (KeyAscii >= Asc("a") And KeyAscii <= Asc("z")) Then
                                                'Force the character to be an upper case
                                                KeyAscii = KeyAscii - 32

                                                bolValidateOK = True

                                            End If

                                            Exit Do

                                        Case "L"
                                            'a through z Forced Lower Case

                                            bolValidateOK = (KeyAscii >= Asc("a") And KeyAscii <= Asc("z"))

                                            If bolValidateOK = False And (KeyAscii >= Asc("A") And KeyAscii <= Asc("Z")) Then

                                                'Force the character to be a lower case
                                                KeyAscii = KeyAscii + 32

                                                bolValidateOK = True

                                            End If

                                            Exit Do

                                        Case "?"
                                            'Search Pattern of Valid Characters
                                            bolValidateOK = (InStr(CharacterTable, Chr(KeyAscii)) > 0)

                                            Exit Do

                                    End Select

                                    'Increment position
                                    intPos = intPos + 1

                                End If

                            Loop

                            'Replace text with new value.
                            If bolValidateOK Then

                                ' The accepted character overwrites position intPos, keeping the
                                ' length: mask "##/##", text "12/__", caret 2 and key "3" skip the
                                ' "/" and give "12/3_" with the caret at 4. A rejected key still
                                ' leaves the caret on the placeholder it was tested against.
                                strText = Mid$(strText, 1, intPos) & Chr(KeyAscii) & Mid$(strText, intPos + 2)

                                'Don't re-process old mask char if replace

                                intPos = intPos + 1

                            End If

                        End If

                        'Set the text
                        .Text = strText

                        'Set the future entry point
                        SelStart = intPos

                        'Stop the character being entered
                        KeyAscii = 0

                    End If

                End If
            End If

        End With

    End Sub
    ''' <summary>
    ''' Disposes the control itself through the base Dispose.
    ''' </summary>
    Public Sub UnLoad()

        'Dispose of object
        MyBase.Dispose()

    End Sub

    Private Sub clsTextBox_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub

    ''' <summary>
    ''' Set on Enter and cleared by the first Click after it, so only that click selects the text.
    ''' </summary>
    Private m_blnEnterCell As Boolean = False
    Private Sub txtTextBox_Enter(sender As Object, e As EventArgs) Handles Me.Enter

        m_blnEnterCell = True

    End Sub

    ''' <summary>
    ''' Alignment saved by GotFocus and restored by LostFocus.
    ''' </summary>
    Private pintSaveAlignment As Integer = 0
    ''' <summary>
    ''' KeyDown stores the key code and KeyPress then overwrites it with the character code;
    ''' TextChanged re-pads after 46 or 8, and ValidateMask clears it for Backspace and Delete.
    ''' </summary>
    Private pintLastKey As Integer
    ''' <summary>
    ''' Cleared while GotFocus calls Focus() and while it raises its own event, so focus events
    ''' triggered from there skip the padding, stripping and alignment work.
    ''' </summary>
    Private pbolDoGotFocus As Boolean
    ''' <summary>
    ''' On a focus gain that is not nested, left-aligns the box, pads the text, optionally selects
    ''' it, then raises GotFocus; Change is not raised for this rewrite.
    ''' </summary>
    Private Sub txtTextBox_GotFocus(ByVal sender As Object, e As EventArgs) Handles MyBase.GotFocus

        Dim intLength As Integer

        Me.pbolHasFocus = True

        If pbolDoGotFocus Then

            pintSaveAlignment = Me.Alignment

            Me.Alignment = 0

            pbolDoGotFocus = False

            If Me.Visible And Me.Enabled Then Me.Focus()

            pbolDoGotFocus = True

            ' The length is taken before padding, so FocusSelect highlights the original text and
            ' not the fill characters added after it.
            intLength = Len(MyBase.Text)

            'Add Fill Character if required
            m_blnDontTriggerChange = True

            ' Me.Text reads through RemoveFillChar, so old padding is dropped before fresh padding
            ' is added; AddFillChar pads unmasked text and DefaultMask pads masked text.
            MyBase.Text = DefaultMask(AddFillChar(Me.Text), True)

            m_blnDontTriggerChange = False

            If Me.FocusSelect Then

                Me.SelStart = 0

                Me.SelLength = intLength

            End If

            pbolDoGotFocus = False

            RaiseEvent GotFocus(Me.UniqueID)

            pbolDoGotFocus = True

        End If

    End Sub
    ''' <summary>
    ''' Without a mask, while UseFillChar is on and MaxLength is positive, the typed character is
    ''' inserted into the text with the selection and trailing fill removed. The result is padded
    ''' through Utility.PadRight with MaxLength and FillChar, written via the Text setter, and
    ''' KeyAscii is set to 0. If the stripped text already has MaxLength characters, the key is left
    ''' for the base control.
    ''' </summary>
    Private Sub AddedFillChar(ByRef KeyAscii As Integer)

        Dim intSelLength As Integer
        Dim intSelStart As Integer
        Dim strText As String

        With CType(Me, TextBox)

            If UseFillChar And MaxLength > 0 Then

                'Is the pressed key a printable character. 
                If KeyAscii >= Keys.Space And KeyAscii <= 126 Then

                    'Text in its current condition
                    strText = .Text

                    'If there is a selection, then the subsequent
                    'entry replaces it
                    intSelLength = 0

                    'Remove the selection
                    If SelLength > 0 Then

                        'Get length of selected text.
                        intSelLength = SelLength

                        'Remove the selected text.
                        strText = Mid$(.Text, 1, SelStart) & Mid$(.Text, SelStart + intSelLength + 1)

                    End If

                    strText = RemoveFillChar(strText)

                    'Check valid length of string
                    If Len(strText) + 1 <= MaxLength Then

                        'Set the future SelStart entry point.
                        intSelStart = SelStart

                        'Return the remaining text.
                        strText = Mid$(strText, 1, intSelStart) & Chr(KeyAscii) & Mid$(strText, intSelStart + 1)

                        'The future SelStart entry point.
                        If Len(strText) > intSelStart Then

                            ' With MaxLength 5, text "ab___", caret 4 and key "c": the stripped
                            ' "ab" plus "c" gives "abc", which is not longer than 4, so the caret
                            ' goes to 3, the end of the real text, instead of 5.
                            intSelStart = intSelStart + 1

                        Else

                            intSelStart = Len(strText)

                        End If

                        Text = Utility.PadRight(strText, MaxLength, FillChar)

                        'Update the cursor position
                        SelStart = intSelStart

                        'No need to store the pressed key, text has been updated
                        KeyAscii = 0

                    End If

                End If

            End If

        End With

    End Sub

    ''' <summary>
    ''' Pads with FillChar up to MaxLength only for unmasked text with UseFillChar on and MaxLength
    ''' positive; masked text is returned as given because DefaultMask pads it.
    ''' </summary>
    Private Function AddFillChar(strText As String) As String

        If Len(Mask) = 0 Then

            'Handle Fill Characters.
            If UseFillChar And MaxLength > 0 Then

                'Pad text string to it's maximum length.
                Return Utility.PadRight(strText, MaxLength, FillChar)

            Else

                'No pad necessary.
                Return strText

            End If

        Else

            Return strText

        End If

    End Function
    ''' <summary>
    ''' Compares late-bound under Option Strict Off; the second value is returned only when strictly
    ''' greater, so a tie returns the first.
    ''' </summary>
    Public Function Max(ByVal varValue1 As Object, ByVal varValue2 As Object) As Object

        Dim varMax As Object

        varMax = varValue1
        If varValue2 > varValue1 Then
            varMax = varValue2
        End If

        Return varMax

    End Function

    ''' <summary>
    ''' Assigned as given, without checking its shape; IsCustomMaskChar and ValidateMask read it on
    ''' each key, using the layout described at parrMaskChars.
    ''' </summary>
    Public Property MaskChars As Object

        Get

            Return parrMaskChars

        End Get

        Set(ByVal value As Object)

            parrMaskChars = value

        End Set

    End Property


    ''' <summary>
    ''' Reassigning the raw base text through Text re-cases what is already shown; switching back to
    ''' MixedCase leaves existing text as it is, since the setter only re-cases for styles above 0.
    ''' </summary>
    Public Property CaseStyle() As CaseStyleType

        Get

            Return pintCaseStyle

        End Get

        Set(ByVal value As CaseStyleType)

            pintCaseStyle = value

            'Change the visible textbox
            Text = MyBase.Text

        End Set

    End Property


    Public Shadows Property TextColor As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(value As System.Drawing.Color)
            MyBase.ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the base text with fill characters intact; writing still formats through Text.
    ''' </summary>
    Public Shadows Property TextRaw As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property

    Public Shadows Property SelStart As Integer
        Get
            Return Me.SelectionStart
        End Get
        Set(value As Integer)
            Me.SelectionStart = value
        End Set
    End Property
    Public Shadows Property SelLength As Integer
        Get
            Return MyBase.SelectionLength
        End Get
        Set(value As Integer)
            MyBase.SelectionLength = value
        End Set
    End Property
    ''' <summary>
    ''' Replaces the selection and, when MaxLength is positive, cuts the text back to MaxLength if
    ''' it grew past it. The caret then returns to the old selection start when that start is not
    ''' beyond MaxLength.
    ''' </summary>
    Public Shadows Property SelText As String
        Get
            Return MyBase.SelectedText
        End Get
        Set(value As String)
            Dim lngSelStart As Long = Me.SelectionStart
            MyBase.SelectedText = value
            If Me.MaxLength > 0 Then
                If Len(MyBase.Text) > Me.MaxLength Then
                    MyBase.Text = Strings.Left(MyBase.Text, Me.MaxLength)
                End If
            End If
            If lngSelStart <= Me.MaxLength Then
                Me.SelectionStart = lngSelStart
            End If
        End Set
    End Property


    Private Sub txtTextBox_Click(ByVal sender As Object, e As EventArgs) Handles MyBase.Click

        'Highlight the content of a TextBox when entered via the tab key.
        If m_blnEnterCell Then

            ' The selection starts at 0 and spans the length of the text without its leading and
            ' trailing spaces.
            Me.Select(0, Len(Trim(MyBase.Text)))

            m_blnEnterCell = False

        End If

        RaiseEvent Click(Me.UniqueID)

    End Sub
    ''' <summary>
    ''' Set while GotFocus and LostFocus rewrite the text, so those rewrites do not raise Change.
    ''' </summary>
    Private m_blnDontTriggerChange As Boolean
    ''' <summary>
    ''' After Backspace (8) or a 46 key, re-pads through AddFillChar and puts the caret back, since
    ''' assigning Text moves it. pintLastKey is cleared before the assignment, which raises
    ''' TextChanged again, so the nested call skips this block.
    ''' </summary>
    Private Sub txtTextBox_TextChanged(sender As Object, e As EventArgs) Handles MyBase.TextChanged
        If pintLastKey = 46 Or pintLastKey = 8 Then
            pintLastKey = 0
            Dim intSelStart As Integer
            intSelStart = Me.SelStart
            Me.Text = AddFillChar(Me.Text)
            Me.SelStart = intSelStart
        End If
        If Not m_blnDontTriggerChange Then
            RaiseEvent Change(Me.UniqueID)
        End If
    End Sub

    Private Sub txtTextBox_DoubleClick(sender As Object, e As EventArgs) Handles MyBase.DoubleClick

        RaiseEvent DblClick(Me.UniqueID)

    End Sub

    ''' <summary>
    ''' KeyDown handlers run before the Delete handling. With a mask, Delete is handled here in full
    ''' through ValidateMask(127), which blanks characters instead of removing them, and is marked
    ''' handled.
    ''' </summary>
    Private Sub txtTextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown

        pintLastKey = e.KeyCode

        RaiseEvent KeyDown(UniqueID, e)

        If Len(Mask) > 0 And e.KeyCode = Keys.Delete Then
            ValidateMask(127)
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Case conversion comes first, then handlers see and may replace the converted code, then mask
    ''' or fill processing runs. A final 0 swallows the key; otherwise the possibly changed code
    ''' replaces the typed character.
    ''' </summary>
    Private Sub txtTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress

        pintLastKey = Asc(e.KeyChar)

        Dim KeyAsciiX As Integer
        KeyAsciiX = CheckCaseStyle(Asc(e.KeyChar), MyBase.Text, SelStart)

        RaiseEvent KeyPress(UniqueID, KeyAsciiX)

        If Len(Mask) > 0 Then
            ValidateMask(KeyAsciiX)
        Else
            AddedFillChar(KeyAsciiX)
        End If

        If KeyAsciiX = 0 Then
            e.KeyChar = ChrW(0)
            e.Handled = True
        Else
            e.KeyChar = Chr(KeyAsciiX)
        End If

    End Sub

    ''' <summary>
    ''' After a key is released, moves the caret over mask literals so it rests on a placeholder.
    ''' With mask "##/##", text "12/3_" and caret 2, the "/" at the caret is skipped and the caret
    ''' goes to 3; Left moves it leftwards instead. An empty mask never enters the loop, because
    ''' InStr on an empty string returns 0.
    ''' </summary>
    Private Sub txtTextBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyUp

        Dim strChar As String
        strChar = Mid$(MyBase.Text, SelStart + 1, 1)
        Do While InStr(Mask, strChar) > 0 And SelStart < Len(MyBase.Text) And InStr("*%#UL?", strChar) = 0 And Not IsCustomMaskChar(strChar)
            If e.KeyCode = Keys.Left Then
                SelStart = SelStart - 1
                If SelStart - 1 >= 1 Then
                    strChar = Mid$(MyBase.Text, SelStart - 1, 1)
                Else
                    Exit Do
                End If
            Else
                SelStart = SelStart + 1
                strChar = Mid$(MyBase.Text, SelStart + 1, 1)
            End If
        Loop

        RaiseEvent KeyUp(UniqueID, e.KeyCode, CInt(e.Shift))

    End Sub
    ''' <summary>
    ''' True between GotFocus and LostFocus; the Text setter pads with fill characters only while it
    ''' is true.
    ''' </summary>
    Private pbolHasFocus As Boolean
    ''' <summary>
    ''' Unless GotFocus has cleared pbolDoGotFocus, strips fill characters from the base text and
    ''' restores the saved alignment before raising LostFocus. Trailing fill is removed without a
    ''' mask and replaced by spaces with one, and Change is not raised for this rewrite.
    ''' </summary>
    Private Sub txtTextBox_LostFocus(ByVal sender As Object, e As EventArgs) Handles MyBase.LostFocus

        pbolHasFocus = False

        If pbolDoGotFocus Then

            m_blnDontTriggerChange = True

            MyBase.Text = RemoveFillChar(MyBase.Text)

            m_blnDontTriggerChange = False

            Me.Alignment = pintSaveAlignment

            RaiseEvent LostFocus(UniqueID)

        End If

    End Sub

    ''' <summary>
    ''' Mouse events pass the button, converted to Integer, and the pointer position in client
    ''' coordinates.
    ''' </summary>
    Private Sub txtTextBox_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        RaiseEvent MouseMove(Me.UniqueID, e.Button, e.X, e.Y)
    End Sub
    Private Sub txtTextBox_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        RaiseEvent MouseUp(Me.UniqueID, e.Button, e.X, e.Y)
    End Sub
    Private Sub txtTextBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        RaiseEvent MouseDown(Me.UniqueID, e.Button, e.X, e.Y)
    End Sub
    ''' <summary>
    ''' Defaults are set through the properties, so their setters run: CaseStyle and UseFillChar
    ''' each reformat the empty text, and Mask "" leaves MaxLength alone until it is set to 0 below.
    ''' pbolDoGotFocus starts true so the first focus events do their work.
    ''' </summary>
    Public Sub New()

        Dim tmpfont As New System.Drawing.Font("MicroSoft Sans Serif", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)

        Alignment = System.Windows.Forms.HorizontalAlignment.Left
        BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Window)
        BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        CaseStyle = CaseStyleType.MixedCase
        CharacterTable = ""
        Enabled = True
        FillChar = "_"
        FocusSelect = False
        Font = tmpfont
        ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.WindowText)
        Locked = False
        Mask = ""
        MaskChars = Nothing
        MaxLength = 0
        Multiline = False
        PasswordChar = ""
        Text = ""
        ToolTip = ""
        UseFillChar = False
        pintLastKey = 0
        pbolDoGotFocus = True
        parrMaskChars = Nothing
        pbolHasFocus = False
        m_blnDontTriggerChange = False

        Multiline = False
    End Sub


End Class
