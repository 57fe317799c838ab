Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    Private Sub SW_Change(ByVal UniqueID As Object)
        'Purpose : Handles the event untoward for change
        ' A lookup (column 9) picked from its list starts the edit as a date change does; typing starts it in
        ' SW_KeyPress first.
        If arrFieldProp(UniqueID, 1) = "D" Or arrFieldProp(UniqueID, 9) = "Y" Then
            If strActivity = "NOACT" Then
                If arrFieldProp(UniqueID, 16) = "N" And arrFieldProp(UniqueID, 15) = "Y" Then
                    If strActivity = "NOACT" Then
                        If Not RefreshControls() Then 'Depth references
                            ' On a failed refresh the reference is cancelled and the handler exits
                            ' before the field is marked as changed.
                            CancelReference(True)
                            Exit Sub
                        End If
                    End If
                End If
            End If
            If strActivity <> "LOAD" Then
                ' Remembering the changed control lets the next SW_GotFocus validate it and return
                ' focus to it if validation fails.
                ctlCheck = arrFieldProp(UniqueID, 44)
                bolControlChanged = True
            End If
        End If
    End Sub

    Private Sub SW_DropDownChange(ByVal UniqueID As Object)
        'Purpose : Handles the event untoward for dropdown box
        Dim pctlLookup As IxvaRio.ctlLookup
        If Not arrFieldProp(UniqueID, 1) = "C" And Not arrFieldProp(UniqueID, 1) = "N" And Not arrFieldProp(UniqueID, 1) = "S" And Not arrFieldProp(UniqueID, 1) = "A" Then
            If arrFieldProp(UniqueID, 9) = "Y" Then
                If strActivity = "NOACT" Then
                    If Not RefreshControls() Then 'Depth references
                        CancelReference(True)
                        Exit Sub
                    End If
                End If
                If strActivity <> "NOACT" And strActivity <> "LOAD" Then
                    If arrFieldProp(UniqueID, 9) = "Y" Then
                        ' Column 44 must hold a IxvaRio.ctlLookup for these field types,
                        ' or this assignment fails.
                        pctlLookup = arrFieldProp(UniqueID, 44)
                        RefFieldsCheck(arrFieldProp(UniqueID, 0), arrFieldProp(UniqueID, 1), pctlLookup.Value(False))
                    End If
                    bolControlChanged = True
                    ValidCol(arrFieldProp(UniqueID, 0), 7, False, 0, Nothing, False)
                End If
            End If
        End If
    End Sub

    Private Sub SW_Click(ByVal UniqueID As Object)
        'Purpose : Handles the event untoward for click
        Dim bolControlExists As Boolean 'Control for field actually exists
        ' During LOAD the field's control is treated as not existing yet, so clicks are ignored.
        bolControlExists = strActivity <> "LOAD"
        If bolControlExists And Not IsNothing(arrFieldProp(UniqueID, 44)) Then
            If arrFieldProp(UniqueID, 1) = "T" OrElse arrFieldProp(UniqueID, 1) = "U" Then
                ' UpdateControls(True) and UpdateControls(False) bracket the ValidCol calls and
                ' must stay paired.
                UpdateControls(True)
                ValidCol(arrFieldProp(UniqueID, 0), 2, False, 0, Nothing, False) 'Table/field name
                If Not bolOK2Exit Then
                    ValidCol("", 3, False, 0, Nothing, False) 'Prompt text
                End If
                UpdateControls(False)
            Else
                If arrFieldProp(UniqueID, 1) = "B" Then
                    If strActivity = "NOACT" Then
                        If Not RefreshControls() Then 'Depth references
                            CancelReference(True)
                            Exit Sub
                        End If
                    End If
                    bolControlChanged = True
                    ValidCol(arrFieldProp(UniqueID, 0), 7, False, 0, Nothing, False)
                Else
                    If arrFieldProp(UniqueID, 1) = "O" OrElse arrFieldProp(UniqueID, 1) = "H" Then
                        UpdateControls(True)
                        ValidCol(arrFieldProp(UniqueID, 0), 2, False, 0, Nothing, False) 'Table /field name
                        ValidCol(arrFieldProp(UniqueID, 0), 3, False, 0, Nothing, False) 'Prompt text
                        UpdateControls(False)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub SW_SpinChanged(ByVal UniqueID As Object)
        'Purpose : Handles the event untoward for spin
        If arrFieldProp(UniqueID, 16) = "N" And arrFieldProp(UniqueID, 15) = "Y" Then
            If strActivity = "NOACT" Then
                If Not RefreshControls() Then 'Depth references
                    CancelReference(True)
                    Exit Sub
                End If
            End If
            If strActivity <> "LOAD" Then
                bolControlChanged = True
                ValidCol(arrFieldProp(UniqueID, 0), 10, False, 0, Nothing, False)
            End If
        End If
    End Sub

    Private Sub SW_DblClick(ByVal UniqueID As Object)

    End Sub

    Private Sub SW_GotFocus(ByVal UniqueID As Object)
        'Purpose : Handles the event untoward for got focus

        If bolCheckControl And bolControlChanged Then
            ' Cleared before validating, because Focus() below raises GotFocus on the previous
            ' field, and a still-set flag would validate it again on every refocus.
            bolControlChanged = False
            ' The previous control's Tag must hold its row in arrFieldProp, as the row is read
            ' back from it here.
            If Not (strActivity = "NOACT") And Not (strActivity = "LOAD") And Not IsNothing(arrFieldProp(ctlCheck.Tag, 44)) Then
                If arrFieldProp(ctlCheck.Tag, 1) <> "B" Then
                    If Not ValidCol(arrFieldProp(ctlCheck.Tag, 0), 7, False, 0, Nothing, False) Then
                        ctlCheck.Focus()
                    Else
                        If Not ValidCombo(ctlCheck.Tag, False) Then
                            ctlCheck.Focus()
                        End If
                    End If
                End If
            End If
        End If

        If bolCheckControl Then
            ' Errors from the late-bound Tag and BackColor access are ignored here, and On Error
            ' GoTo 0 below restores normal error handling for the rest of the handler.
            On Error Resume Next
            If arrFieldProp(ctlCheck.Tag, 1) <> "B" Then
                ctlCheck.BackColor = IIf(CC(arrFieldProp(ctlCheck.Tag, 2)) = "Y", lngReqColor, lngUnReqColor)
            End If
            On Error GoTo 0
        End If
        bolControlChanged = False

        Select Case arrFieldProp(UniqueID, 1)
            Case "T", "U", "O", "H", "L", "F", "P", "I", "Z"
                bolCheckControl = False
            Case Else
                bolCheckControl = True
        End Select
        bolCheckControl = True
        ctlCheck = arrFieldProp(UniqueID, 44)

        lblDetailStatus.Text = Replace(arrFieldProp(UniqueID, 11), "&", "&&") 'The & causes an underscore
        If lblDetailStatus.Text = "Print notes" Then
            Debug.Print("hello")
        End If

        FieldLevelMenu(bolCheckControl, False, UniqueID)
        ValidCol(arrFieldProp(UniqueID, 0), 13, False, 0, Nothing, False) 'ScriptHelp

    End Sub

    Private Sub SW_KeyDown(ByVal UniqueID As Object, ByRef e As KeyEventArgs)
        'Purpose : Handles the event untoward for key down
        HotKeys(e.KeyCode, e, UniqueID) 'e is passed to allow the control code
        Dim ctrl As Boolean = e.Control
        If Not (arrFieldProp(UniqueID, 1) = "T" OrElse arrFieldProp(UniqueID, 1) = "U" OrElse arrFieldProp(UniqueID, 1) = "O" OrElse arrFieldProp(UniqueID, 1) = "H") Then
            If strActivity = "NOACT" Then
                ' Delete, Backspace, Ctrl+X and Ctrl+V change the text without a printable
                ' KeyPress, so they are gated here rather than in SW_KeyPress.
                If ((e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back)) Or (ctrl And ((e.KeyCode = Keys.X) Or (e.KeyCode = Keys.V))) Then 'not applicable to lookups, autofills
                    If arrFieldProp(UniqueID, 16) = "N" And arrFieldProp(UniqueID, 15) = "Y" Then
                        If Not RefreshControls() Then 'Depth references
                            ' The key is dropped when the refresh fails, so the text is not
                            ' changed while the refresh is still failing.
                            e.SuppressKeyPress = True 'This kills the changes but stops the thing spinning aimlessly
                        End If
                    Else
                        e.SuppressKeyPress = True
                    End If
                End If
            End If
            If strActivity <> "LOAD" Then bolControlChanged = True
        End If
    End Sub

    Private Sub SW_KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
        'Purpose : Handles the event untoward for key press
        If Not (arrFieldProp(UniqueID, 1) = "T" OrElse arrFieldProp(UniqueID, 1) = "U" OrElse arrFieldProp(UniqueID, 1) = "O" OrElse arrFieldProp(UniqueID, 1) = "H") Then
            If arrFieldProp(UniqueID, 16) = "N" And arrFieldProp(UniqueID, 15) = "Y" Then
                ' Tab (9) and control characters below 32 are let through without a refresh;
                ' Backspace (8) is the only control character that triggers one.
                If strActivity = "NOACT" And KeyAscii <> 9 And (KeyAscii >= 32 Or KeyAscii = 8) Then
                    If Not RefreshControls() Then 'Depth references
                        KeyAscii = 0 'This kills the changes but stops the thing spinning aimlessly
                    End If
                End If
            Else
                ' Fields failing the column 16/15 test accept no typed character in any activity.
                KeyAscii = 0
            End If
            If strActivity <> "NOACT" Then
                ' Lowercase a to z (97 to 122) become uppercase by subtracting 32, so 97 ('a')
                ' becomes 65 ('A').
                If KeyAscii >= 97 And KeyAscii <= 122 Then 'if the autocapitalise is active then capitalise
                    If arrFieldProp(UniqueID, 7) = "Y" Then KeyAscii = KeyAscii - 32
                End If
            End If
            If strActivity <> "LOAD" Then bolControlChanged = True
        End If
    End Sub

    Private Sub SW_KeyUp(ByVal UniqueID As Object, ByVal KeyCode As Integer, ByVal Shift As Integer)
        'Purpose : Handles the event untoward for key up
    End Sub

    Private Sub SW_MouseDown(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
        'issue Mouse down event may not be reliable for screen design because the designer is doing something with these buttons
        'Purpose : Handles mouse down event
        If AllowMove Then
            If Button = MouseButtons.Left Then
                ' The press position is kept for moving the field, converted from Single to whole
                ' Integer pixels.
                pintLastX = x
                pintLastY = y
            Else
                If Button = MouseButtons.Right Then
                    ' A right click records the field's control so later field-attribute actions
                    ' apply to it.
                    ctlCheck = arrFieldProp(UniqueID, 44)
                End If
            End If
        End If
    End Sub

    Private Sub ShowFieldAttr(ByVal v_intProprow As Integer, ByVal x As Single, ByVal y As Single)
        ' x and y are relative to the field's own control, not to this UserControl.
        FieldAttr.Show(arrFieldProp(v_intProprow, 44), x, y)
    End Sub

End Class
