''' <summary>
''' Provides a masked date and optional time entry box built from an inner text box and a drop-down
''' picker, and re-raises the text box's events with UniqueID as the first argument. SetMask builds
''' the edit mask from ShowCentury, ShowTime, HourFormat, UseAMPM and DateType. It also fills
''' arrDatePos with the width of each section. IncrDecrSection, SmartKey, SetAMPM and MaskHighLight
''' walk those widths to find the section under the caret and splice new characters into it. Value
''' parses and formats the text, and every parse appends "M" when a 12-hour time shows only "A" or
''' "P". MinDate and MaxDate bound stepped values and text left on losing focus through
''' BetweenMinMax.
''' </summary>
Public Class ctlDateBox
#Region "Class Enums"
    ''' <summary>
    ''' Format24Hour is 1, and TwentyFour, H24 and hh24 are aliases with the same value, so any of
    ''' them selects the 24-hour mask and formats.
    ''' </summary>
    Public Enum HourFormatType
        Format12Hour = 0
        Format24Hour
        TwentyFour = Format24Hour
        H24 = Format24Hour
        hh24 = Format24Hour
    End Enum
    ''' <summary>
    ''' Set once in the constructor from the culture's short date pattern; it decides whether the
    ''' first mask section holds the month or the day.
    ''' </summary>
    Private Enum DateTypeType
        American = 0
        International
    End Enum
#End Region
#Region "Class Events"
    ''' <summary>
    ''' Every event raised by this control passes the instance's UniqueID field as its first
    ''' argument.
    ''' </summary>
    Public Event Change(ByVal UniqueID As Object)
    Public Event Click(ByVal UniqueID As Object)
    Public Event DblClick(ByVal UniqueID As Object)
    Public Event GotFocus(ByVal UniqueID As Object)
    ''' <summary>
    ''' KeyDown and KeyPress pass their key argument ByRef, and the handlers below read it after
    ''' subscribers have run.
    ''' </summary>
    Public Event KeyDown(ByVal UniqueID As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
    Public Event KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
    Public Event KeyUp(ByVal UniqueID As Object, ByVal KeyCode As Integer, ByVal Shift As Integer)
    Public Event MouseDown(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event MouseMove(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event MouseUp(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
#End Region
#Region "Class Member Declarations"
    Private pbolShowCentury As Boolean
    Private pbolShowTime As Boolean
    Private pintHourFormat As HourFormatType
    ''' <summary>
    ''' Minute step used by IncrDecrSection; it starts at 1, and MinuteChange only accepts 1 to 59.
    ''' </summary>
    Private pintMinuteChange As Integer = 1
    Private pintDateType As DateTypeType
    Private m_blnShowSpinner As Boolean
    Private m_blnShowDateDrop As Boolean
    Private m_blnUseAMPM As Boolean
#End Region
#Region "Constants"
    ''' <summary>
    ''' Section indices in mask order. In the day-first layout, index 0 holds the day, and the
    ''' Select Case statements swap pMONTH and pDAY through IIf to match.
    ''' </summary>
    Private Const pMONTH = 0
    Private Const pDAY = 1
    Private Const pYEAR = 2
    Private Const pHOUR = 3
    Private Const pMINUTE = 4
    Private Const pAMPM = 5
    ''' <summary>
    ''' Column of arrDatePos that holds each section's width; SetMask allocates a second column, but
    ''' only this one is written.
    ''' </summary>
    Private Const pLENGTH = 0
#End Region
#Region "Array Declarations"
    ''' <summary>
    ''' One row per mask section, holding its width including the trailing separator; the year row
    ''' also counts the two spaces before the time. Until SetMask runs, there is a single zero-width
    ''' row.
    ''' </summary>
    Private arrDatePos(0, 0) As Integer
#End Region
#Region "Other variable declarations"
    Private pbolFromForm As Boolean
    ''' <summary>
    ''' True while SetMask rewrites the mask and text, so txtTextBox_Change does not raise Change
    ''' for that rewrite.
    ''' </summary>
    Private m_blnNoChange As Boolean
#End Region
#Region "Public Variables"
    ''' <summary>
    ''' Inclusive bounds checked by BetweenMinMax; a bound that IsEmptyDate treats as empty is not
    ''' applied.
    ''' </summary>
    Public MinDate As Date
    Public MaxDate As Date
#End Region
    Public UniqueID As Object
#Region "Private methods"
    ''' <summary>
    ''' Checks MinDate before MaxDate and returns False at the first bound the date breaks, showing
    ''' a warning unless v_blnShowMsgBox is False; a date equal to a bound passes.
    ''' </summary>
    Private Function BetweenMinMax(ByVal v_dteCheck As Date, Optional ByVal v_blnShowMsgBox As Boolean = True) As Boolean
        BetweenMinMax = True
        If Not IsEmptyDate(MinDate) Then
            If v_dteCheck < MinDate Then
                If v_blnShowMsgBox Then
                    MsgBox("Date Proceeds the Minimum Date Allowed of " & Format(MinDate, "MM/dd/yyyy"), MsgBoxStyle.OkOnly, "Warning")
                End If
                BetweenMinMax = False
                 Exit Function
            End If
        End If
        If Not IsEmptyDate(MaxDate) Then
            If v_dteCheck > MaxDate Then
                If v_blnShowMsgBox Then
                    MsgBox("Date Exceeds the Maximum Date Allowed of " & Format(MaxDate, "MM/dd/yyyy"), MsgBoxStyle.OkOnly, "Warning")
                End If
                BetweenMinMax = False
                 Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Steps the section under the caret up or down by one, or minutes by MinuteChange, wrapping
    ''' within the section's range. It then reselects that section's digits and raises Change.
    ''' </summary>
    Private Sub IncrDecrSection(ByVal bolUp As Boolean)
        Dim intPos As Integer
        Dim lngChars As Object
        Dim L_intMinute As Integer
        Dim L_dteNewDate As Date
        Dim intMove As Integer
        Dim intSelected As Integer
        Dim i As Integer
        Dim intPrevTotal As Integer
        Dim intPartial As Integer
        Dim strNewValue As String
        Dim strPartial As String
        txtTextBox.Focus()
        ' Starting intPrevTotal at -1 makes section i match caret positions from its first
        ' character through its separator. With widths 3,3,6, a caret at 0 to 2 is section 0, at 3
        ' to 5 section 1, and at 6 to 11 section 2.
        intSelected = -1
        intPrevTotal = -1
        ' UBound of the first dimension is the index of the last section, so the loop covers every
        ' section in the current mask.
        intPos = UBound(arrDatePos, 1)
        For i = 0 To intPos
            If txtTextBox.SelStart <= intPrevTotal + arrDatePos(i, pLENGTH) Then
                intSelected = i
                 Exit For
            End If
            intPrevTotal = intPrevTotal + arrDatePos(i, pLENGTH)
        Next i
        If intSelected > -1 Then
            ' With a 12-hour time and UseAMPM off, the text ends in a bare "A" or "P", and
            ' appending "M" lets it parse as AM or PM. Text that does not parse is first replaced
            ' by the current time, so there is something to step.
            If Not IsDate(txtTextBox.Text & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", "")) Then
                Value = Now
            End If
            intMove = IIf(bolUp, 1, -1)
            ' Recomputed from 0 as the index of the section's first character, which is used both
            ' for splicing and for the final selection.
            intPrevTotal = 0
            For i = 0 To intSelected - 1
                intPrevTotal = intPrevTotal + arrDatePos(i, pLENGTH)
            Next i
            ' Number of digits in the section: the width minus one separator, or minus two for the
            ' year whose separator is two spaces. A width of 3 gives 2, and a year width of 6
            ' gives 4.
            lngChars = arrDatePos(intSelected, pLENGTH) - IIf(intSelected = pYEAR, 2, 1)
            Select Case intSelected
                ' Month rules, applied to section 0 in the month-first layout and to section 1 in
                ' the day-first layout. An empty section becomes 01, 12 stepped up wraps to 01,
                ' and 01 stepped down wraps to 12. The result replaces the text only if it parses
                ' and BetweenMinMax accepts it.
                Case IIf(DateType = DateTypeType.American, pMONTH, pDAY)
                    intPartial = 1
                    strPartial = Trim(Mid(txtTextBox.Text, intPrevTotal + 1, lngChars))
                    If Len(strPartial) > 0 Then
                        intPartial = Val(strPartial) + intMove
                        If intPartial > 12 Then
                            intPartial = 1
                        End If
                        If intPartial < 1 Then
                            intPartial = 12
                        End If
                    End If
                    ' Mid is 1-based, so this keeps the first intPrevTotal characters, inserts the
                    ' two new digits and appends everything after the old digits.
                    strNewValue = Mid(txtTextBox.Text, 1, intPrevTotal) & Format(intPartial, "00") & Mid(txtTextBox.Text, intPrevTotal + 1 + lngChars)
                    If IsDate(strNewValue & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", "")) Then
                        If BetweenMinMax(CDate(strNewValue & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", ""))) Then
                            txtTextBox.Text = strNewValue
                        End If
                    Else
                        Call MsgBox("Invalid Date!", MsgBoxStyle.Exclamation, "Date Error")
                    End If
                ' Day rules, wrapping between 01 and 31. If the result is not a real date, a 31 is
                ' walked down to the last valid day, so stepping down from 01 in February 2023
                ' gives 28. Any other invalid day becomes 01, so stepping up from 28 February 2023
                ' gives 01.
                Case IIf(DateType = DateTypeType.American, pDAY, pMONTH)
                    intPartial = 1
                    strPartial = Trim(Mid(txtTextBox.Text, intPrevTotal + 1, CInt(lngChars)))
                    If Len(strPartial) > 0 Then
                        intPartial = Val(strPartial) + intMove
                        If intPartial > 31 Then
                            intPartial = 1
                        End If
                        If intPartial < 1 Then
                            intPartial = 31
                        End If
                    End If
                    strNewValue = Mid(txtTextBox.Text, 1, intPrevTotal) & Format(intPartial, "00") & Mid(txtTextBox.Text, intPrevTotal + 1 + lngChars)
                    If Not IsDate(strNewValue & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", "")) Then
                        If intPartial = 31 Then
                            ' Set to 32 because the loop first tests the invalid 31 string, then
                            ' decrements before rebuilding. The intPartial > 0 guard ends the loop
                            ' if no day parses.
                            intPartial = 32
                            While Not (IsDate(strNewValue & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", ""))) And intPartial > 0
                                intPartial = intPartial - 1
                                strNewValue = Mid(txtTextBox.Text, 1, intPrevTotal) & Format(intPartial, "00") & Mid(txtTextBox.Text, intPrevTotal + 1 + lngChars)
                            End While
                        Else
                            strNewValue = Mid(txtTextBox.Text, 1, intPrevTotal) & Format(1, "00") & Mid(txtTextBox.Text, intPrevTotal + 1 + lngChars)
                        End If
                    End If
                    If IsDate(strNewValue & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", "")) Then
                        If BetweenMinMax(CDate(strNewValue & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", ""))) Then
                            txtTextBox.Text = strNewValue
                        End If
                    Else
                        Call MsgBox("Invalid Date!", MsgBoxStyle.Exclamation, "Date Error")
                    End If
                ' Year wraps between 0001 and 9999 and starts from the current year when the
                ' section is empty; the result is checked only against MinDate and MaxDate.
                Case pYEAR
                    intPartial = Year(Now)
                    strPartial = Trim(Mid(txtTextBox.Text, intPrevTotal + 1, lngChars))
                    If Len(strPartial) > 0 Then
                        intPartial = Val(strPartial) + intMove
                        If intPartial > 9999 Then
                            intPartial = 1
                        End If
                        If intPartial < 1 Then
                            intPartial = 9999
                        End If
                    End If
                    strNewValue = Mid(txtTextBox.Text, 1, intPrevTotal) & Format(intPartial, "0000") & Mid(txtTextBox.Text, intPrevTotal + 1 + lngChars)
                    If BetweenMinMax(CDate(strNewValue & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", ""))) Then
                        txtTextBox.Text = strNewValue
                    End If
                ' Hours wrap from 00 to 23 in 24-hour mode and from 01 to 12 in 12-hour mode. The
                ' new hour is written without a date or range check, and crossing 12 does not flip
                ' the AM/PM marker.
                Case pHOUR
                    intPartial = 1
                    strPartial = Trim(Mid(txtTextBox.Text, intPrevTotal + 1, lngChars))
                    If Len(strPartial) > 0 Then
                        intPartial = Val(strPartial) + intMove
                        If HourFormat = HourFormatType.Format24Hour Then
                            If intPartial > 23 Then
                                intPartial = 0
                            End If
                            If intPartial < 0 Then
                                intPartial = 23
                            End If
                        Else
                            If intPartial > 12 Then
                                intPartial = 1
                            End If
                            If intPartial < 1 Then
                                intPartial = 12
                            End If
                        End If
                    End If
                    txtTextBox.Text = Mid(txtTextBox.Text, 1, intPrevTotal) & Format(intPartial, "00") & Mid(txtTextBox.Text, intPrevTotal + 1 + lngChars)
                ' Minutes go through Value, so DateAdd carries changes into hours and days. The
                ' result is snapped to a multiple of MinuteChange: a remainder up to 7 rounds down
                ' and a larger one rounds up. With MinuteChange 15, 10:07 up gives 10:22,
                ' remainder 7, so 10:15; 10:09 up gives 10:24, remainder 9, so 10:30.
                Case pMINUTE
                    L_dteNewDate = DateAdd("n", MinuteChange * intMove, Value)
                    L_intMinute = Minute(L_dteNewDate) Mod MinuteChange
                    If L_intMinute > 0 Then
                        If L_intMinute <= 7 Then
                            L_dteNewDate = DateAdd("n", L_intMinute * -1, L_dteNewDate)
                        Else
                            L_dteNewDate = DateAdd("n", MinuteChange - L_intMinute, L_dteNewDate)
                        End If
                    End If
                    Value = L_dteNewDate
                ' Toggles between A and P, and UseAMPM adds the "M"; an empty section becomes A.
                ' Nothing follows this section because it is the last, so the text is cut after
                ' it.
                Case pAMPM
                    strPartial = Trim(Mid(txtTextBox.Text, intPrevTotal + 1, lngChars))
                    If Len(strPartial) > 0 Then
                        strPartial = IIf(Strings.Left(strPartial, 1) = "A", "P", "A") & IIf(UseAMPM, "M", "")
                    Else
                        strPartial = "A" & IIf(UseAMPM, "M", "")
                    End If
                    txtTextBox.Text = Mid(txtTextBox.Text, 1, intPrevTotal) & strPartial
            End Select
            ' Reselects the stepped section's digits so that repeated arrow presses or spinner
            ' clicks keep acting on the same section.
            txtTextBox.SelStart = intPrevTotal
            txtTextBox.SelLength = lngChars
            RaiseEvent Change(Me.UniqueID)
        End If
    End Sub
    ''' <summary>
    ''' Passes through to the inner text box's context menu.
    ''' </summary>
    Public Property ContextMenuStrip() As ContextMenuStrip
        Get
            ContextMenuStrip = txtTextBox.ContextMenuStrip
        End Get
        Set(ByVal value As ContextMenuStrip)
            txtTextBox.ContextMenuStrip = value
        End Set
    End Property
    ''' <summary>
    ''' Runs from KeyDown for every key, ahead of the character reaching the text. When a digit
    ''' would make a section invalid, it writes a padding "0" and moves the caret, so the typed
    ''' digit lands in the next position. Numpad codes 96 to 105 are first shifted down by 48 to the
    ''' top-row digit codes.
    ''' </summary>
    Private Sub SmartKey(ByVal KeyCode As Integer)
        If KeyCode >= 96 And KeyCode <= 105 Then
            KeyCode = KeyCode - 48
        End If
        Dim i As Integer
        Dim intSelected As Integer
        Dim intTotal As Integer
        Dim intPos As Integer
        Dim intPrevTotal As Integer
        Dim lngChars As Object
        Dim strPartial As String
        Dim intPartial As Integer
        intSelected = -1
        intPrevTotal = -1
        ' Locates the section under the caret with the same width walk as IncrDecrSection.
        intTotal = UBound(arrDatePos, 1)
        For i = 0 To intTotal
            If txtTextBox.SelStart <= intPrevTotal + arrDatePos(i, pLENGTH) Then
                intSelected = i
                 Exit For
            End If
            intPrevTotal = intPrevTotal + arrDatePos(i, pLENGTH)
        Next i
        ' Keys above 9, such as the AM/PM keys, meet no digit limits; only the minute part looks
        ' at them, on its second digit.
        If intSelected > -1 And (KeyCode <= 57 Or intSelected = pMINUTE) Then
            intPos = 0
            For i = 0 To intSelected - 1
                intPos = intPos + arrDatePos(i, pLENGTH)
            Next i
            ' lngChars is 2 for the two-digit sections, so Mid(text, intPos + lngChars) resumes
            ' one character into the section, and the first-digit splices below replace only that
            ' digit.
            lngChars = arrDatePos(intSelected, pLENGTH) - IIf(intSelected = pYEAR, 2, 1)
            Select Case intSelected
                Case IIf(DateType = DateTypeType.American, pMONTH, pDAY)
                    ' A month cannot start with 2 to 9, so the first digit becomes "0" and the
                    ' caret moves to the second digit; typing 5 yields 05.
                    If txtTextBox.SelStart = intPos Then
                        If KeyCode > 49 Then
                            txtTextBox.Text = Mid(txtTextBox.Text, 1, intPos) & "0" & Mid(txtTextBox.Text, intPos + lngChars)
                            txtTextBox.SelStart = intPos + 1
                        End If
                    Else
                        ' After a leading 1, a key above 2 would give 13 to 19, so the second
                        ' digit is set to 0 and the caret moves past the month digits.
                        strPartial = Trim(Mid(txtTextBox.Text, intPos + 1, 1))
                        If Len(strPartial) > 0 Then
                            intPartial = Val(strPartial)
                            Select Case intPartial
                                Case 1
                                    If KeyCode > 50 Then
                                        txtTextBox.Text = Mid(txtTextBox.Text, 1, intPos + 1) & "0" & Mid(txtTextBox.Text, intPos + 1 + lngChars)
                                        txtTextBox.SelStart = intPos + 2
                                    End If
                            End Select
                        End If
                    End If
                Case IIf(DateType = DateTypeType.American, pDAY, pMONTH)
                    ' A day cannot start with 4 to 9, so it is padded to 0x; after a leading 3, a
                    ' key above 1 sets the second digit to 0.
                    If txtTextBox.SelStart = intPos Then
                        If KeyCode > 51 Then
                            txtTextBox.Text = Mid(txtTextBox.Text, 1, intPos) & "0" & Mid(txtTextBox.Text, intPos + lngChars)
                            txtTextBox.SelStart = intPos + 1
                        End If
                    Else
                        strPartial = Trim(Mid(txtTextBox.Text, intPos + 1, 1))
                        If Len(strPartial) > 0 Then
                            intPartial = Val(strPartial)
                            Select Case intPartial
                                Case 3
                                    If KeyCode > 49 Then
                                        txtTextBox.Text = Mid(txtTextBox.Text, 1, intPos + 1) & "0" & Mid(txtTextBox.Text, intPos + 1 + lngChars)
                                        txtTextBox.SelStart = intPos + 2
                                    End If
                            End Select
                        End If
                    End If
                Case pHOUR
                    If txtTextBox.SelStart = intPos Then
                        ' A first hour digit above 1 in 12-hour mode, or above 2 in 24-hour mode,
                        ' is padded with a leading 0.
                        If KeyCode > IIf(HourFormat = HourFormatType.Format12Hour, Keys.D1, Keys.D2) Then
                            txtTextBox.Text = Mid(txtTextBox.Text, 1, intPos) & "0" & Mid(txtTextBox.Text, intPos + lngChars)
                            txtTextBox.SelStart = intPos + 1
                        End If
                    Else
                        strPartial = Trim(Mid(txtTextBox.Text, intPos + 1, 1))
                        If Len(strPartial) > 0 Then
                            intPartial = Val(strPartial)
                            ' Second hour digit: 13 to 19 in 12-hour mode, 24 to 29 in 24-hour
                            ' mode and 23 to 29 in 12-hour mode set it to 0 instead.
                            Select Case intPartial
                                Case 1
                                    If HourFormat = HourFormatType.Format12Hour And KeyCode > 50 Then
                                        ' Invalid 12:x Value
                                        txtTextBox.Text = Mid(txtTextBox.Text, 1, intPos + 1) & "0" & Mid(txtTextBox.Text, intPos + 1 + lngChars)
                                        txtTextBox.SelStart = intPos + 2
                                    End If
                                Case 2
                                    If (HourFormat = HourFormatType.Format24Hour And KeyCode > 51) Or (HourFormat = HourFormatType.Format12Hour And KeyCode > 50) Then
                                        ' Invalid 24:x Value
                                        txtTextBox.Text = Mid(txtTextBox.Text, 1, intPos + 1) & "0" & Mid(txtTextBox.Text, intPos + 1 + lngChars)
                                        txtTextBox.SelStart = intPos + 2
                                    End If
                            End Select
                        End If
                    End If
                Case pMINUTE
                    If txtTextBox.SelStart = intPos Then
                        ' A first minute digit of 6 to 9 is padded to 0x; the upper limit of 57
                        ' keeps letter keys from triggering this.
                        If KeyCode > 53 And KeyCode <= 57 Then
                            txtTextBox.Text = Mid(txtTextBox.Text, 1, intPos) & "0" & Mid(txtTextBox.Text, intPos + lngChars)
                            txtTextBox.SelStart = intPos + 1
                        End If
                    Else
                        ' On the second minute digit, the A, P, plus and minus key codes,
                        ' including 189, set that digit to 0 before KeyDown passes the key on to
                        ' SetAMPM.
                        If KeyCode = Keys.A Or KeyCode = Keys.P Or KeyCode = Keys.Add Or KeyCode = Keys.Subtract Or KeyCode = 189 Then
                            txtTextBox.Text = Mid(txtTextBox.Text, 1, intPos + 1) & "0" & Mid(txtTextBox.Text, intPos + 1 + lngChars)
                            txtTextBox.SelStart = intPos + 2
                             Exit Sub
                        End If
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Rewrites the last section, the AM/PM marker, as "P" for P, numpad plus or Oemplus and as "A"
    ''' for the other keys it receives, then selects it and raises Change. It does nothing unless a
    ''' 12-hour time is shown.
    ''' </summary>
    Private Sub SetAMPM(ByRef KeyCode As Integer)
        If ShowTime And (HourFormat = HourFormatType.Format12Hour) Then
            Dim lngChars As Object
            Dim intPosTotal As Integer
            Dim intPos As Integer
            Dim i As Integer
            intPos = UBound(arrDatePos, 1)
            intPosTotal = 0
            ' Sums every section but the last to find where the marker starts; with century widths
            ' 3,3,6,3,3, that is 18.
            For i = 0 To intPos - 1
                intPosTotal = intPosTotal + arrDatePos(i, pLENGTH)
            Next i
            lngChars = arrDatePos(intPos, pLENGTH) - IIf(intPos = pYEAR, 2, 1)
            Dim strTemp As String
            strTemp = "A"
            If KeyCode = Keys.P Or KeyCode = Keys.Add Or KeyCode = Keys.Oemplus Then
                strTemp = "P"
            End If
            txtTextBox.Text = Mid(txtTextBox.Text, 1, intPosTotal) & strTemp & IIf(UseAMPM, "M", "")
            txtTextBox.SelStart = intPosTotal
            txtTextBox.SelLength = lngChars
            RaiseEvent Change(Me.UniqueID)
        End If
    End Sub
    ''' <summary>
    ''' Selects the digits of a section: the one under the caret moved by intMove, or section
    ''' v_intMoveAbsolute when that is 0 or more. Indices past the last section wrap to 0 and
    ''' indices below 0 wrap to the last, so Right from the marker returns to the first section.
    ''' </summary>
    Private Sub MaskHighLight(ByVal intMove As Integer, Optional ByVal v_intMoveAbsolute As Integer = -1)
        Dim i As Integer
        Dim intSelected As Integer
        Dim intTotal As Integer
        Dim intPosTotal As Integer
        Dim intPrevTotal As Integer
        Dim lngChars As Integer
        intSelected = -1
        intPrevTotal = -1
        intTotal = UBound(arrDatePos, 1)
        For i = 0 To intTotal
            If txtTextBox.SelStart <= intPrevTotal + arrDatePos(i, pLENGTH) Then
                intSelected = i
                 Exit For
            End If
            intPrevTotal = intPrevTotal + arrDatePos(i, pLENGTH)
        Next i
        If intSelected > -1 Then
            If v_intMoveAbsolute > -1 Then
                intSelected = v_intMoveAbsolute
            Else
                intSelected = intSelected + intMove
            End If
            ' Enter requests section 3, the hour; without time there are only sections 0 to 2, so
            ' this wrap sends the caret to the first section instead.
            If intSelected > UBound(arrDatePos, 1) Then
                intSelected = 0
            End If
            If intSelected < 0 Then
                intSelected = UBound(arrDatePos, 1)
            End If
            intPosTotal = 0
            For i = 0 To intSelected - 1
                intPosTotal = intPosTotal + arrDatePos(i, pLENGTH)
            Next i
            lngChars = arrDatePos(intSelected, pLENGTH) - IIf(intSelected = pYEAR, 2, 1)
            txtTextBox.SelStart = intPosTotal
            txtTextBox.SelLength = lngChars
        End If
    End Sub
    Private Sub ResizeControl()
        ' The text box fills the control less 17 pixels while the drop-down is shown, and the
        ' control grows to the text box's height if it is shorter.
        txtTextBox.SetBounds(0, 0, Width - IIf(ShowDateDrop, 17, 0), Height)
        If Height < txtTextBox.Height Then
            Height = txtTextBox.Height
        End If
        If Width > 0 Then
            If ShowDateDrop Then
                cmdDropDown.SetBounds(0, 0, Width, Height)
            End If
            If ShowSpinner Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the edit mask and arrDatePos for the current ShowCentury, ShowTime, HourFormat,
    ''' UseAMPM and DateType, then re-parses the old text through Value so that it is rewritten in
    ''' the new layout. The setters of those properties call it.
    ''' </summary>
    Private Sub SetMask()
        m_blnNoChange = True
        Dim strWork As String
        strWork = txtTextBox.Text
        If ShowCentury Then
            If ShowTime Then
                If HourFormat = HourFormatType.Format12Hour Then
                    If DateType = DateTypeType.American Then
                        ' Letters in the mask take their allowed characters from the MaskChars
                        ' table set in the constructor.
                        txtTextBox.Mask = "M#/D#/####  Tt:N# A" & IIf(UseAMPM, "M", "")
                    Else
                        txtTextBox.Mask = "D#/M#/####  Tt:N# A" & IIf(UseAMPM, "M", "")
                    End If
                    ' Widths follow the mask: "M#/" and "D#/" are 3, "####  " is 6, "Tt:" is 3,
                    ' "N# " is 3, and the marker row is 2, or 3 with UseAMPM, one more than its
                    ' letters like the other rows.
                    ReDim arrDatePos(5, 1)
                    arrDatePos(0, pLENGTH) = 3
                    arrDatePos(1, pLENGTH) = 3
                    arrDatePos(2, pLENGTH) = 6
                    arrDatePos(3, pLENGTH) = 3
                    arrDatePos(4, pLENGTH) = 3
                    arrDatePos(5, pLENGTH) = 2 + IIf(UseAMPM, 1, 0)
                Else
                    If DateType = DateTypeType.American Then
                        txtTextBox.Mask = "M#/D#/####  Tt:N#"
                    Else
                        txtTextBox.Mask = "D#/M#/####  Tt:N#"
                    End If
                    ReDim arrDatePos(4, 1)
                    arrDatePos(0, pLENGTH) = 3
                    arrDatePos(1, pLENGTH) = 3
                    arrDatePos(2, pLENGTH) = 6
                    arrDatePos(3, pLENGTH) = 3
                    arrDatePos(4, pLENGTH) = 3
                End If
            Else
                If DateType = DateTypeType.American Then
                    txtTextBox.Mask = "M#/D#/####"
                Else
                    txtTextBox.Mask = "D#/M#/####"
                End If
                ' Without time, the year row still counts 6, or 4 in the short-year layout, so
                ' lngChars selects its 4 or 2 digits.
                ReDim arrDatePos(2, 1)
                arrDatePos(0, pLENGTH) = 3
                arrDatePos(1, pLENGTH) = 3
                arrDatePos(2, pLENGTH) = 6
            End If
        Else
            ' Short Year
            If ShowTime Then
                If HourFormat = HourFormatType.Format12Hour Then
                    If DateType = DateTypeType.American Then
                        txtTextBox.Mask = "M#/D#/##  Tt:N# A" & IIf(UseAMPM, "M", "")
                    Else
                        txtTextBox.Mask = "D#/M#/##  Tt:N# A" & IIf(UseAMPM, "M", "")
                    End If
                    ReDim arrDatePos(5, 1)
                    arrDatePos(0, pLENGTH) = 3
                    arrDatePos(1, pLENGTH) = 3
                    ' Short year: "##  " is 4 wide, leaving 2 digits to select and step.
                    arrDatePos(2, pLENGTH) = 4
                    arrDatePos(3, pLENGTH) = 3
                    arrDatePos(4, pLENGTH) = 3
                    arrDatePos(5, pLENGTH) = 2 + IIf(UseAMPM, 1, 0)
                Else
                    If DateType = DateTypeType.American Then
                        txtTextBox.Mask = "M#/D#/##  Tt:N#"
                    Else
                        txtTextBox.Mask = "D#/M#/##  Tt:N#"
                    End If
                    ReDim arrDatePos(4, 1)
                    arrDatePos(0, pLENGTH) = 3
                    arrDatePos(1, pLENGTH) = 3
                    arrDatePos(2, pLENGTH) = 4
                    arrDatePos(3, pLENGTH) = 3
                    arrDatePos(4, pLENGTH) = 3
                End If
            Else
                If DateType = DateTypeType.American Then
                    txtTextBox.Mask = "M#/D#/##"
                Else
                    txtTextBox.Mask = "D#/M#/##"
                End If
                ReDim arrDatePos(2, 1)
                arrDatePos(0, pLENGTH) = 3
                arrDatePos(1, pLENGTH) = 3
                arrDatePos(2, pLENGTH) = 4
            End If
        End If
        ' The text saved before the mask change is written back only if it still parses; otherwise
        ' nothing is written back here.
        If IsDate(strWork & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", "")) Then
            Value = CDate(strWork & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", ""))
        End If
        m_blnNoChange = False
    End Sub
#End Region
#Region "Textbox events"
    Private Sub txtTextBox_Change(ByVal v_blnUniqueid As Object) Handles txtTextBox.Change
        ' Forwards text changes except while SetMask is rewriting the text.
        If Not m_blnNoChange Then
            RaiseEvent Change(UniqueID)
        End If
    End Sub
    Private Sub txtTextBox_Click(ByVal v_blnUniqueid As Object) Handles txtTextBox.Click
        RaiseEvent Click(UniqueID)
    End Sub
    Private Sub txtTextBox_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTextBox.DoubleClick
        RaiseEvent DblClick(UniqueID)
    End Sub
    Private Sub txtTextBox_GotFocus(ByVal v_blnUniqueid As Object) Handles txtTextBox.GotFocus
        ' Selects the digits of the section under the caret before subscribers see GotFocus.
        MaskHighLight(0, -1)
        RaiseEvent GotFocus(UniqueID)
    End Sub
    Private Sub txtTextBox_KeyDown(ByVal v_blnUniqueID As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles txtTextBox.KeyDown
        Dim bolShift As Boolean
        ' Subscribers see the key first, then SmartKey adjusts digits for every key, and only
        ' after that are navigation and AM/PM keys handled. Up and Down step the section, Left and
        ' Right move between sections, and Enter jumps to the hour; each is suppressed so it types
        ' nothing.
        RaiseEvent KeyDown(UniqueID, e)
        SmartKey(e.KeyCode)
        bolShift = e.Shift
        Select Case e.KeyCode
            Case Keys.Up, Keys.Down
                IncrDecrSection(e.KeyCode = Keys.Up)
                e.SuppressKeyPress = True
            Case Keys.Left, Keys.Right
                MaskHighLight(IIf(e.KeyCode = Keys.Right, 1, -1), -1)
                e.SuppressKeyPress = True
            ' Shift with the main-keyboard plus key is read as "+" and sets PM, while without
            ' Shift the key is left alone; the KeyPress handler zeroes the "+" character.
            Case Keys.Oemplus
                If bolShift Then
                    SetAMPM(e.KeyCode)
                End If
            ' A and the minus keys set AM, while P and numpad plus set PM. The key is suppressed
            ' even when SetAMPM does nothing because no 12-hour time is shown.
            Case Keys.A, Keys.P, Keys.Add, Keys.Subtract, Keys.OemMinus
                SetAMPM(e.KeyCode)
                e.SuppressKeyPress = True
            Case Keys.Enter
                MaskHighLight(0, 3)
                e.SuppressKeyPress = True
        End Select
    End Sub
    Private Sub txtTextBox_KeyPress(ByVal v_blnUniqueid As Object, ByRef KeyAscii As Integer) Handles txtTextBox.KeyPress
        RaiseEvent KeyPress(UniqueID, KeyAscii)
        ' After subscribers have seen it, zeroes KeyAscii for the AM/PM letters and the plus and
        ' minus characters that KeyDown already handled.
        If KeyAscii = Asc("a") Or KeyAscii = Asc("p") Or KeyAscii = Asc("A") Or KeyAscii = Asc("P") Or KeyAscii = Asc("+") Or KeyAscii = Asc("-") Then
            KeyAscii = 0
             Exit Sub
        End If
    End Sub
    Private Sub txtTextBox_KeyUp(ByVal v_blnUniqueid As Object, ByVal KeyCode As Integer, ByVal Shift As Integer) Handles txtTextBox.KeyUp
        RaiseEvent KeyUp(UniqueID, KeyCode, Shift)
    End Sub
    Private Sub txtTextBox_LostFocus(ByVal v_blnUniqueid As Object) Handles txtTextBox.LostFocus
        Dim ls As String = CleanString(txtTextBox.Text)
        ' Text that CleanString reduces to "//:" or "//" is left untouched.
        If ls <> "//:" And ls <> "//" Then
            ' The date part is the first 10 characters with century or the first 8 without; text
            ' whose date part does not parse is cleared.
            If Not IsDate(Mid(txtTextBox.Text, 1, IIf(ShowCentury, 10, 8))) Then
                txtTextBox.Text = ""
                 Exit Sub
            End If
            If ShowTime Then
                ' The time part runs from the 13th character on. For "03/15/2024  02:30 P", it is
                ' "02:30 P", which becomes "02:30 PM" once the suffix is added.
                If Not IsDate(Mid(txtTextBox.Text, 13) & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", "")) Then
                    txtTextBox.Text = ""
                     Exit Sub
                End If
            End If
            ' An out-of-range date keeps its text, shows the BetweenMinMax warning and pulls focus
            ' back to the box.
            If Not BetweenMinMax(CDate(txtTextBox.Text & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", ""))) Then
                txtTextBox.Focus()
            End If
            ' Reads and rewrites Value so the text is reformatted; when the text is out of range,
            ' the getter yields the default Date instead.
            Value = Value
        End If
    End Sub
    Private Sub txtTextBox_MouseDown(ByVal v_blnUniqueid As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles txtTextBox.MouseDown
        RaiseEvent MouseDown(UniqueID, Button, x, y)
    End Sub
    Private Sub txtTextBox_MouseMove(ByVal v_blnUniqueid As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles txtTextBox.MouseMove
        RaiseEvent MouseMove(UniqueID, Button, x, y)
    End Sub
    Private Sub txtTextBox_MouseUp(ByVal v_blnUniqueid As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles txtTextBox.MouseUp
        RaiseEvent MouseUp(UniqueID, Button, x, y)
    End Sub
#End Region
    Private Sub UpDown_DownClick()
        ' Spinner clicks step the section like the arrow keys, and the spinner mouse handlers
        ' forward with UniqueID, dropping Shift.
        IncrDecrSection(False)
    End Sub
    Private Sub UpDown_MouseDown(ByVal Button As Integer, ByVal Shift As Integer, ByVal x As Single, ByVal y As Single)
        RaiseEvent MouseDown(UniqueID, Button, x, y)
    End Sub
    Private Sub UpDown_MouseMove(ByVal Button As Integer, ByVal Shift As Integer, ByVal x As Single, ByVal y As Single)
        RaiseEvent MouseMove(UniqueID, Button, x, y)
    End Sub
    Private Sub UpDown_MouseUp(ByVal Button As Integer, ByVal Shift As Integer, ByVal x As Single, ByVal y As Single)
        RaiseEvent MouseUp(UniqueID, Button, x, y)
    End Sub
    Private Sub UpDown_UpClick()
        IncrDecrSection(True)
    End Sub
    Private Sub UserControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Re-lays out the inner controls whenever the control is resized.
        ResizeControl()
    End Sub
#Region "Public methods, properties and events"
    Public Property BackColor() As System.Drawing.Color
        Get
            BackColor = txtTextBox.BackColor
        End Get
        Set(ByVal vNewValue As System.Drawing.Color)
            txtTextBox.BackColor = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Enables or disables the text box and the drop-down together; the getter reads the text box
    ''' only.
    ''' </summary>
    Public Property Enabled() As Boolean
        Get
            Enabled = txtTextBox.Enabled
        End Get
        Set(ByVal vNewValue As Boolean)
            txtTextBox.Enabled = vNewValue
            cmdDropDown.Enabled = vNewValue
        End Set
    End Property
    Public Property ForeColor() As System.Drawing.Color
        Get
            ForeColor = txtTextBox.ForeColor
        End Get
        Set(ByVal vNewValue As System.Drawing.Color)
            txtTextBox.ForeColor = vNewValue
        End Set
    End Property
    Public Property Locked() As Boolean
        Get
            Locked = txtTextBox.Locked
        End Get
        Set(ByVal vNewValue As Boolean)
            txtTextBox.Locked = vNewValue
        End Set
    End Property
    Public Property MouseIcon() As System.Windows.Forms.Cursor
        Get
            MouseIcon = txtTextBox.Cursor
        End Get
        Set(ByVal vNewValue As System.Windows.Forms.Cursor)
            txtTextBox.Cursor = vNewValue
        End Set
    End Property
    Public Property SelStart() As Integer
        Get
            SelStart = txtTextBox.SelStart
        End Get
        Set(ByVal vNewValue As Integer)
            txtTextBox.SelStart = vNewValue
        End Set
    End Property
    Public Property SelLength() As Integer
        Get
            SelLength = txtTextBox.SelLength
        End Get
        Set(ByVal vNewValue As Integer)
            txtTextBox.SelLength = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' A single ToolTip instance serves both inner controls; the getter reads the text box's tip.
    ''' </summary>
    Private m_objToolTip As New System.Windows.Forms.ToolTip
    Public Property ToolTip() As String
        Get
            Dim ttp As System.Windows.Forms.ToolTip = m_objToolTip
            ToolTip = ttp.GetToolTip(txtTextBox)
        End Get
        Set(ByVal vNewValue As String)
            Dim ttp As System.Windows.Forms.ToolTip = m_objToolTip
            ttp.SetToolTip(txtTextBox, vNewValue)
            ttp.SetToolTip(cmdDropDown, vNewValue)
        End Set
    End Property
    Public Property ShowCentury() As Boolean
        Get
            ShowCentury = pbolShowCentury
        End Get
        Set(ByVal vNewValue As Boolean)
            pbolShowCentury = vNewValue
            ' Changing the century setting calls SetMask, which reformats the existing value;
            ' ShowTime, HourFormat and UseAMPM do the same.
            SetMask()
        End Set
    End Property
    ''' <summary>
    ''' The getter parses the text, adding the "M" suffix for a bare A or P, and returns the date
    ''' when MinDate and MaxDate allow it, showing no message; otherwise it returns the default
    ''' Date. The setter writes the date in the current layout and syncs the drop-down, or clears
    ''' the text for a value IsEmptyDate treats as empty.
    ''' </summary>
    Public Property Value() As Date
        Get
            If IsDate(txtTextBox.Text & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", "")) Then
                If BetweenMinMax(CDate(txtTextBox.Text & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", "")), False) Then
                    Value = CDate(txtTextBox.Text & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", ""))
                End If
            End If
        End Get
        Set(ByVal vNewValue As Date)
            If Not IsEmptyDate(vNewValue) Then
                Dim strFormat As String
                strFormat = "MM/dd"
                If DateType = DateTypeType.International Then
                    ' The day-first layout swaps the first two parts, matching the D#/M# masks set
                    ' by SetMask.
                    strFormat = "dd/MM"
                End If
                If ShowCentury Then
                    If ShowTime Then
                        If HourFormat = HourFormatType.Format12Hour Then
                            ' The two spaces before the time match the two-character gap that
                            ' arrDatePos counts after the year. "t" gives a single A or P, and
                            ' "tt" gives both letters.
                            txtTextBox.Text = Format(vNewValue, strFormat & "/yyyy  hh:mm " & IIf(UseAMPM, "tt", "t"))
                        Else
                            txtTextBox.Text = Format(vNewValue, strFormat & "/yyyy  HH:mm")
                        End If
                    Else
                        txtTextBox.Text = Format(vNewValue, strFormat & "/yyyy")
                    End If
                Else
                    ' Shorten the year with short year ' or window-based short year
                    If ShowTime Then
                        If HourFormat = HourFormatType.Format12Hour Then
                            txtTextBox.Text = Format(vNewValue, strFormat & "/yy  hh:mm " & IIf(UseAMPM, "tt", "t"))
                        Else
                            txtTextBox.Text = Format(vNewValue, strFormat & "/yy  HH:mm")
                        End If
                    Else
                        txtTextBox.Text = Format(vNewValue, strFormat & "/yy")
                    End If
                End If
                ' Keeps the drop-down showing the same date as the text.
                cmdDropDown.Value = vNewValue
            Else
                txtTextBox.Text = ""
            End If
        End Set
    End Property
    Public Property ShowTime() As Boolean
        Get
            ShowTime = pbolShowTime
        End Get
        Set(ByVal vNewValue As Boolean)
            pbolShowTime = vNewValue
            SetMask()
        End Set
    End Property
    Public Property HourFormat() As HourFormatType
        Get
            HourFormat = pintHourFormat
        End Get
        Set(ByVal vNewValue As HourFormatType)
            pintHourFormat = vNewValue
            SetMask()
        End Set
    End Property
    Public Property MinuteChange() As Integer
        Get
            MinuteChange = pintMinuteChange
        End Get
        Set(ByVal vNewValue As Integer)
            ' Values outside 1 to 59 are ignored, and the previous step is kept.
            If vNewValue >= 1 And vNewValue <= 59 Then
                pintMinuteChange = vNewValue
            End If
        End Set
    End Property
    ''' <summary>
    ''' Private; only the constructor sets it.
    ''' </summary>
    Private Property DateType() As DateTypeType
        Get
            DateType = pintDateType
        End Get
        Set(ByVal vNewValue As DateTypeType)
            pintDateType = vNewValue
        End Set
    End Property
    Public Property SelText() As String
        Get
            SelText = txtTextBox.SelText
        End Get
        Set(ByVal vNewValue As String)
        End Set
    End Property
    Public Overloads Property Font() As System.Drawing.Font
        Get
            Font = txtTextBox.Font
        End Get
        Set(ByVal vNewValue As System.Drawing.Font)
            ' Applies the font to both inner controls, then re-runs ResizeControl so the height
            ' follows the text box.
            txtTextBox.Font = vNewValue
            cmdDropDown.Font = vNewValue
            ResizeControl()
        End Set
    End Property
    Public Property ShowSpinner() As Boolean
        Get
            ShowSpinner = m_blnShowSpinner
        End Get
        Set(ByVal vNewValue As Boolean)
            m_blnShowSpinner = vNewValue
            ResizeControl()
        End Set
    End Property
    Public Property ShowDateDrop() As Boolean
        Get
            ShowDateDrop = m_blnShowDateDrop
        End Get
        Set(ByVal vNewValue As Boolean)
            ' Shows or hides the drop-down, then re-lays out so the text box's width follows.
            m_blnShowDateDrop = vNewValue
            If m_blnShowDateDrop Then
                cmdDropDown.Visible = True
            Else
                cmdDropDown.Visible = False
            End If
            ResizeControl()
        End Set
    End Property
    Public Property UseAMPM() As Boolean
        Get
            UseAMPM = m_blnUseAMPM
        End Get
        Set(ByVal vNewValue As Boolean)
            m_blnUseAMPM = vNewValue
            SetMask()
        End Set
    End Property
    Private Sub cmdDropDown_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDropDown.Enter
        ' On entering the drop-down, seeds it from the parsed text, or from the current time when
        ' the text does not parse.
        If IsDate(txtTextBox.Text & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", "")) Then
            cmdDropDown.Value = CDate(txtTextBox.Text & IIf(ShowTime And (Not UseAMPM) And HourFormat = HourFormatType.Format12Hour, "M", ""))
        Else
            cmdDropDown.Value = Now
        End If
    End Sub
    Private Sub cmdDropDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDropDown.ValueChanged
        ' A date picked in the drop-down overwrites the text through Value, without a MinDate or
        ' MaxDate check, and then raises Change.
        Value = cmdDropDown.Value
        RaiseEvent Change(UniqueID)
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Dim objDateFormat As String
        ' Only the first character of the user's short date pattern is used. A pattern starting
        ' with lowercase "d" switches to day-first. Anything else stays month-first.
        objDateFormat = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        DateType = DateTypeType.American
        If Strings.Left(objDateFormat, 1) = "d" Then
            DateType = DateTypeType.International
        End If
        ' Fields are set directly rather than through their properties, so SetMask does not run
        ' from the constructor.
        pbolFromForm = False
        m_blnNoChange = False
        m_blnShowSpinner = True
        m_blnShowDateDrop = True
        m_blnUseAMPM = False
        ' Each row pairs a mask letter used in SetMask with the characters it accepts: the month's
        ' first digit 0 to 1, the day's 0 to 3, the hour's first 0 to 2 and second 0 to 9, the
        ' minute's first 0 to 5, and the marker A or P. "M" is listed twice, the second time with
        ' "Mm".
        Dim arrMaskChars(6, 1) As String
        arrMaskChars(0, 0) = "M"
        arrMaskChars(0, 1) = "01"
        arrMaskChars(1, 0) = "D"
        arrMaskChars(1, 1) = "0123"
        arrMaskChars(2, 0) = "T"
        arrMaskChars(2, 1) = "012"
        arrMaskChars(3, 0) = "t"
        arrMaskChars(3, 1) = "0123456789"
        arrMaskChars(4, 0) = "N"
        arrMaskChars(4, 1) = "012345"
        arrMaskChars(5, 0) = "A"
        arrMaskChars(5, 1) = "APap"
        arrMaskChars(6, 0) = "M"
        arrMaskChars(6, 1) = "Mm"
        txtTextBox.MaskChars = arrMaskChars
    End Sub
    ''' <summary>
    ''' Shadows the inherited Text. Reading returns the raw text box text, while writing ignores
    ''' strings that do not parse as dates and sends the others through Value for formatting.
    ''' </summary>
    Public Shadows Property Text() As String
        Get
            Text = txtTextBox.Text
        End Get
        Set(ByVal NewText As String)
            If IsDate(NewText) Then
                Value = CDate(NewText)
            End If
        End Set
    End Property
#End Region
End Class
