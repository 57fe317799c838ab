' Turns the on-screen reference record into SQL text by walking the field table arrFieldProp,
' whose column 44 holds each field's control, and runs that SQL through objSWCommonDB. Control
' passes through a pending-control check, then ValidRef and ValidCol, then one pass that builds
' the INSERT, audit INSERT and key lookup and another that builds the UPDATE, then execution, then
' row-ID recovery and chunked writes. The row ID must be known before AppendChunk runs, because
' each chunked write targets the saved row by its ID, taken from lstTemp.Tag. The method reads and
' resets shared form state: strActivity, the control-change flags, m_lngTotalRecords and the
' selected grid row.
Imports CommonDBLayer

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Saves the record on screen. It builds an INSERT (for an add, or for the audit row) or an
    ''' UPDATE from arrFieldProp, runs it, writes oversized memo and picture data in chunks,
    ''' refreshes the list and restores the screen. It returns False when a check refuses the
    ''' record, an edit has no selected row or the INSERT or UPDATE fails.
    ''' </summary>
    Public Function SaveReference() As Boolean
        ' strSQL holds the main INSERT, strSQL2 the matching INSERT into the _audit table, strSQL3
        ' a SELECT that finds the new row by its key fields, and strUpdateFields the UPDATE used
        ' for every activity other than ADD.
        Dim strSQL As String
        Dim strSQL2 As String
        Dim strSQL3 As String = ""
        Dim strInsertFields As String
        Dim strUpdateFields As String
        Dim rdoResults As Arrayset
        ' Fixed once from strActivity, because strActivity is overwritten with "NOACT" partway
        ' through the save while later steps still need to know whether this was an add.
        Dim blnAdd As Boolean
        Dim lngHoldTab As Int32
        Dim blnTmp As Boolean
        Dim chkTmp As System.Windows.Forms.CheckBox
        Dim datTmp As CyleNix.ctlDateBox
        Dim dblTmp As CyleNix.ctlDoubleBox
        Dim lkpTmp As IxvaRio.ctlLookup
        Dim memTmp As CyleNix.ctlMemo
        Dim picTmp As PictureBox
        Dim txtTmp As CyleNix.clsTextBox
        Dim strWhere As String
        Dim blnSaved As Boolean
        ' Set while building the INSERT when a type "A" field is also marked "A" in column 4. It
        ' switches new-row lookup from strSQL3 to SCOPE_IDENTITY or @@IDENTITY.
        Dim blnMinimum As Boolean
        Dim strTempID As String
        Dim lngLoop As Int32
        ' The selected grid row; its Tag is used as the row ID in every WHERE clause the save
        ' builds after the add or edit.
        Dim lstTemp As System.Windows.Forms.ListViewItem

        rdoResults = Nothing
        lstTemp = Nothing
        strSQL = ""
        strUpdateFields = ""
        strSQL2 = ""
        blnMinimum = False
        blnSaved = False

        ' The selected tab is remembered here and restored at the end, because UpdateControls and
        ' Scatter can change what is shown.
        lngHoldTab = tabReference.SelectedIndex

        'get the current record and pass to Scatter sub...IsSelected function
        If bolCheckControl And bolControlChanged Then
            ' A control still flagged as changed is checked before anything else, except while no
            ' activity or a load is in progress, or when the control is a type "B" checkbox;
            ' ctlCheck.Tag is its row in arrFieldProp.
            If strActivity <> "NOACT" And strActivity <> "LOAD" And arrFieldProp(ctlCheck.Tag, 1) <> "B" Then
                ' If the field-level ValidCol check refuses the value, focus returns to that
                ' control and the save stops at once with False, before any state is reset.
                If Not ValidCol(arrFieldProp(ctlCheck.Tag, 0), 7, False, 0, Nothing, False) Then
                    ctlCheck.Focus()
                    SaveReference = blnSaved
                    Exit Function
                Else
                    ' A failed combo check only moves focus back to the control. It does not stop
                    ' the save.
                    If Not ValidCombo(CInt(ctlCheck.Tag), False) Then ctlCheck.Focus()
                End If
            End If
        End If
        ' Both flags are cleared so the same control is not checked again on the next save.
        bolControlChanged = False
        bolCheckControl = False
        strInsertFields = ""

        blnAdd = (strActivity = "ADD")
        If Not blnAdd Then
            ' Any activity other than ADD needs a selected row. IsSelected fills lstTemp, whose
            ' Tag later feeds the UPDATE's WHERE clause, the chunk writes and the row unlock.
            If Not IsSelected(grdReference, lstTemp, False) Then
                blnSaved = False
                SaveReference = blnSaved
                Exit Function
            End If
        End If

        ' The control is disabled and shows a wait cursor for the whole save. Any error raised
        ' while disabling is ignored, and error trapping is then switched off again.
        Cursor = Windows.Forms.Cursors.WaitCursor
        On Error Resume Next
        Enabled = False
        On Error GoTo 0
        ' UpdateControls(True) is balanced by UpdateControls(False) on both the saved and unsaved
        ' paths below.
        UpdateControls(True)
        ' The record is saved only when ValidRef and then ValidCol("", 6, ...) both pass. blnSaved
        ' becomes True here and drops back to False only if the INSERT or UPDATE fails.
        If ValidRef(objSWCommonDB, objRefCommonDB, intDBType, arrFieldProp, TableNumber, strTableName, strActivity, tabReference) Then
            If ValidCol("", 6, False, 0, Nothing, False) Then
                blnSaved = True

                ' The INSERT text is built for an add and also for any save on an audited table.
                ' On an edit only strSQL2, the audit copy, is later run; strSQL itself is executed
                ' only when strActivity is "ADD".
                If strActivity = "ADD" Or m_blnAuditTable Then
                    m_lngTotalRecords = m_lngTotalRecords + 1
                    SetStatusBar(m_lngTotalRecords, -1, -1, 1, 0)
                    ' Each pass below appends "column, " to both column lists and "value, " to
                    ' strInsertFields, so the column names and the values stay in the same order.
                    strSQL = "INSERT INTO " & strTableName & " ("

                    ' The audit INSERT starts with two extra columns, whose values (the current
                    ' time and Usercode) are put first in its VALUES list further down.
                    strSQL2 = "INSERT INTO " & strTableName & "_audit (ActivityDate_audit, UserCode_audit, "

                    ' strSQL3 collects "column = value AND " for every field marked "A" in column
                    ' 4, so the new row can be found again by its key values after the INSERT.
                    strSQL3 = "SELECT " & ConvertSysRowID(strTableName, strSysRowID) & " FROM " & strTableName & " WHERE "

                    For lngLoop = 0 To UBound(arrFieldProp)
                        ' Only rows whose column 16 is "N" take part; the same filter is applied
                        ' in the UPDATE pass and the chunk passes.
                        If arrFieldProp(lngLoop, 16) = "N" Then
                            Select Case arrFieldProp(lngLoop, 1)
                                Case "M"
                                    memTmp = arrFieldProp(lngLoop, 44)
                                    ' Memo text of up to 999,999 characters goes inline. A
                                    ' 1,000,000-character memo is left out of both column lists
                                    ' here and written after the save by AppendChunk.
                                    If Len(memTmp.Text) <= 999999 Then
                                        strSQL = strSQL & arrFieldProp(lngLoop, 0) & ", "
                                        strSQL2 = strSQL2 & arrFieldProp(lngLoop, 0) & ", "
                                        ' A value is written when column 20 is "Y", or when the
                                        ' text is not blank and differs from column 19. Otherwise
                                        ' an empty string goes in when intDBType is 2, and Null
                                        ' for any other database type.
                                        If arrFieldProp(lngLoop, 20) = "Y" Or (Trim(memTmp.Text) <> "" And memTmp.Text <> arrFieldProp(lngLoop, 19)) Then
                                            strInsertFields = strInsertFields & SQLFieldType(memTmp.Text, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                        Else
                                            If intDBType = 2 Then
                                                strInsertFields = strInsertFields & "'', "
                                            Else
                                                strInsertFields = strInsertFields & "Null, "
                                            End If
                                        End If
                                    End If
                                Case "C"
                                    ' A column 9 other than "Y" means the control in column 44 is
                                    ' a text box; "Y" means it is a lookup, handled in the Else
                                    ' branch.
                                    If arrFieldProp(lngLoop, 9) <> "Y" Then
                                        txtTmp = arrFieldProp(lngLoop, 44)
                                        strSQL = strSQL & arrFieldProp(lngLoop, 0) & ", "
                                        strSQL2 = strSQL2 & arrFieldProp(lngLoop, 0) & ", "
                                        ' Text is written on the same rule as memos, but a blank
                                        ' or unchanged value always becomes Null here, whatever
                                        ' the database type. The text box's Mask is passed to
                                        ' SQLFieldType.
                                        If arrFieldProp(lngLoop, 20) = "Y" Or (Trim(txtTmp.Text) <> "" And txtTmp.Text <> arrFieldProp(lngLoop, 19)) Then
                                            strInsertFields = strInsertFields & SQLFieldType(txtTmp.Text, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", txtTmp.Mask) & ", "
                                            If arrFieldProp(lngLoop, 4) = "A" Then
                                                strSQL3 = strSQL3 & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(txtTmp.Text, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", txtTmp.Mask) & " AND "
                                            End If
                                            ' When column 31 is "Y", a second column, named in
                                            ' column 32, receives the Soundex of the text. It is
                                            ' added only when the text itself was written.
                                            If arrFieldProp(lngLoop, 31) = "Y" Then
                                                strSQL = strSQL & arrFieldProp(lngLoop, 32) & ", "
                                                strSQL2 = strSQL2 & arrFieldProp(lngLoop, 32) & ", "
                                                strInsertFields = strInsertFields & SQLFieldType(Soundex(txtTmp.Text), arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", txtTmp.Mask) & ", "
                                            End If
                                        Else
                                            strInsertFields = strInsertFields & "Null, "
                                        End If
                                    Else
                                        lkpTmp = arrFieldProp(lngLoop, 44)
                                        strSQL = strSQL & arrFieldProp(lngLoop, 0) & ", "
                                        strSQL2 = strSQL2 & arrFieldProp(lngLoop, 0) & ", "
                                        ' A lookup value is written when it is not blank or column
                                        ' 20 forces it; otherwise Null.
                                        If Trim(lkpTmp.Value(False)) <> "" Or arrFieldProp(lngLoop, 20) = "Y" Then
                                            strInsertFields = strInsertFields & SQLFieldType(lkpTmp.Value(False), arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                            If arrFieldProp(lngLoop, 4) = "A" Then
                                                strSQL3 = strSQL3 & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(lkpTmp.Value(False), arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & " AND "
                                            End If
                                        Else
                                            strInsertFields = strInsertFields & "Null, "
                                        End If
                                    End If
                                Case "D"
                                    datTmp = arrFieldProp(lngLoop, 44)
                                    strSQL = strSQL & arrFieldProp(lngLoop, 0) & ", "
                                    strSQL2 = strSQL2 & arrFieldProp(lngLoop, 0) & ", "
                                    ' A date that IsEmptyDate treats as empty becomes Null, and is
                                    ' then also left out of the key lookup in strSQL3.
                                    If Not IsEmptyDate(datTmp.Value) Then
                                        strInsertFields = strInsertFields & SQLFieldType(datTmp.Value, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                        If arrFieldProp(lngLoop, 4) = "A" Then
                                            strSQL3 = strSQL3 & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(datTmp.Value, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & " AND "
                                        End If
                                    Else
                                        strInsertFields = strInsertFields & "Null, "
                                    End If
                                Case "N", "S", "A"
                                    If arrFieldProp(lngLoop, 9) <> "Y" Then
                                        dblTmp = arrFieldProp(lngLoop, 44)
                                        ' Type "A" numeric fields are never put into the INSERT;
                                        ' the database is left to supply their value.
                                        If arrFieldProp(lngLoop, 1) <> "A" Then
                                            strSQL = strSQL & arrFieldProp(lngLoop, 0) & ", "
                                            strSQL2 = strSQL2 & arrFieldProp(lngLoop, 0) & ", "
                                            ' A zero is stored as Null unless column 20 is "Y".
                                            ' For example, 0 with column 20 "N" gives "Null, ",
                                            ' while 0 with "Y" gives SQLFieldType(0, ...) & ", ".
                                            If dblTmp.Value <> 0 Or arrFieldProp(lngLoop, 20) = "Y" Then
                                                strInsertFields = strInsertFields & SQLFieldType(dblTmp.Value, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                                If arrFieldProp(lngLoop, 4) = "A" Then
                                                    strSQL3 = strSQL3 & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(dblTmp.Value, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & " AND "
                                                End If
                                            Else
                                                strInsertFields = strInsertFields & "Null, "
                                            End If
                                        Else
                                            ' Assigned rather than combined, so when several type
                                            ' "A" fields exist the last one in arrFieldProp
                                            ' decides blnMinimum.
                                            blnMinimum = (arrFieldProp(lngLoop, 4) = "A")
                                        End If
                                    Else
                                        lkpTmp = arrFieldProp(lngLoop, 44)
                                        If arrFieldProp(lngLoop, 1) <> "A" Then
                                            strSQL = strSQL & arrFieldProp(lngLoop, 0) & ", "
                                            strSQL2 = strSQL2 & arrFieldProp(lngLoop, 0) & ", "
                                            ' For a numeric lookup, the value is written when NC
                                            ' of it is above zero or column 20 forces it.
                                            If NC(lkpTmp.Value(False)) > 0 Or arrFieldProp(lngLoop, 20) = "Y" Then
                                                strInsertFields = strInsertFields & SQLFieldType(lkpTmp.Value(False), arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                                If arrFieldProp(lngLoop, 4) = "A" Then
                                                    strSQL3 = strSQL3 & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(lkpTmp.Value(False), arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & " AND "
                                                End If
                                            Else
                                                strInsertFields = strInsertFields & "Null, "
                                            End If
                                        Else
                                            blnMinimum = (arrFieldProp(lngLoop, 4) = "A")
                                        End If
                                    End If
                                Case "B"
                                    chkTmp = arrFieldProp(lngLoop, 44)
                                    strSQL = strSQL & arrFieldProp(lngLoop, 0) & ", "
                                    strSQL2 = strSQL2 & arrFieldProp(lngLoop, 0) & ", "
                                    ' A checkbox is always written; column 28 is passed to
                                    ' SQLFieldType where the other field types pass "N".
                                    strInsertFields = strInsertFields & SQLFieldType(chkTmp.Checked, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, arrFieldProp(lngLoop, 28), "") & ", "
                                    If arrFieldProp(lngLoop, 4) = "A" Then
                                        strSQL3 = strSQL3 & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(chkTmp.Checked, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, arrFieldProp(lngLoop, 28), "") & " AND "
                                    End If
                                Case "P"
                                    picTmp = arrFieldProp(lngLoop, 44)
                                    ' A picture with no data in column 46 is inserted as Null.
                                    ' When column 46 holds data, the column is left out here and
                                    ' filled by AppendChunk once the row exists.
                                    If IsNothing(arrFieldProp(lngLoop, 46)) Then
                                        strSQL = strSQL & arrFieldProp(lngLoop, 0) & ", "
                                        strSQL2 = strSQL2 & arrFieldProp(lngLoop, 0) & ", "
                                        strInsertFields = strInsertFields & "Null, "
                                    End If
                            End Select
                        End If
                    Next lngLoop

                    'Trim off ', '
                    strSQL = Strings.Left(strSQL, Len(strSQL) - 2) & ") "
                    ' Each list ends with ", ", so two characters are cut. For example, "INSERT
                    ' INTO T (A, B, " becomes "INSERT INTO T (A, B) ".
                    strSQL2 = Strings.Left(strSQL2, Len(strSQL2) - 2) & ") "
                    strInsertFields = Strings.Left(strInsertFields, Len(strInsertFields) - 2)
                    ' Five characters are cut to drop the trailing " AND ". For example, "...
                    ' WHERE Code = 'X' AND " becomes "... WHERE Code = 'X'".
                    strSQL3 = Strings.Left(strSQL3, Len(strSQL3) - 5)

                    ' The INSERT reaches its final form here: column list, then "VALUES (", then
                    ' the values in the same order.
                    strSQL = strSQL & "VALUES (" & strInsertFields & ")"

                    ' The audit VALUES list prefixes the same values with the current date from
                    ' SQLDate and Usercode, with every quote doubled; a user code ab'c is written
                    ' as 'ab''c'.
                    strSQL2 = strSQL2 & "VALUES (" & SQLDate(pintDBType, Now, Now) & ", '" & Replace(Usercode, "'", "''") & "', " & strInsertFields & ")"
                End If

                ' The UPDATE sets every participating column, including unchanged ones, and ends
                ' with a WHERE on the selected row's ID.
                If strActivity <> "ADD" Then
                    strUpdateFields = "UPDATE " & strTableName & " SET "
                    For lngLoop = 0 To UBound(arrFieldProp)
                        If arrFieldProp(lngLoop, 16) = "N" Then
                            Select Case arrFieldProp(lngLoop, 1)
                                Case "M"
                                    memTmp = arrFieldProp(lngLoop, 44)
                                    If Len(memTmp.Text) <= 999999 Then
                                        ' A memo UPDATE has no column 20 override: text that is
                                        ' blank or equals column 19 is cleared to '' when
                                        ' intDBType is 2, and to Null otherwise. Memos over
                                        ' 999,999 characters are left out of the statement.
                                        If Trim(memTmp.Text) <> "" And memTmp.Text <> arrFieldProp(lngLoop, 19) Then
                                            strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(memTmp.Text, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                        Else
                                            If intDBType = 2 Then
                                                strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = '', "
                                            Else
                                                strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = Null, "
                                            End If
                                        End If
                                    End If
                                Case "C"
                                    If arrFieldProp(lngLoop, 9) <> "Y" Then
                                        txtTmp = arrFieldProp(lngLoop, 44)
                                        ' VB gives And priority over Or, so this reads (not blank
                                        ' And differs from column 19) Or column 20 is "Y"; a
                                        ' forced field is written even when blank.
                                        If Trim(txtTmp.Text) <> "" And txtTmp.Text <> arrFieldProp(lngLoop, 19) Or arrFieldProp(lngLoop, 20) = "Y" Then
                                            strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(txtTmp.Text, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", txtTmp.Mask) & ", "
                                            If arrFieldProp(lngLoop, 31) = "Y" Then
                                                strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 32) & " = " & SQLFieldType(Soundex(txtTmp.Text), arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", txtTmp.Mask) & ", "
                                            End If
                                        Else
                                            strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = Null, "
                                        End If
                                    Else
                                        lkpTmp = arrFieldProp(lngLoop, 44)
                                        If Trim(lkpTmp.Value(False)) <> "" Or arrFieldProp(lngLoop, 20) = "Y" Then
                                            strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(lkpTmp.Value(False), arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                        Else
                                            strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = Null, "
                                        End If
                                    End If
                                Case "D"
                                    datTmp = arrFieldProp(lngLoop, 44)
                                    If Not IsEmptyDate(datTmp.Value) Then
                                        strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(datTmp.Value, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                    Else
                                        strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = Null, "
                                    End If
                                Case "N", "S", "A"
                                    If arrFieldProp(lngLoop, 9) <> "Y" Then
                                        dblTmp = arrFieldProp(lngLoop, 44)
                                        ' Type "A" numeric fields are never placed in the SET
                                        ' list, so an edit never changes them.
                                        If arrFieldProp(lngLoop, 1) <> "A" Then
                                            If dblTmp.Value <> 0 Or arrFieldProp(lngLoop, 20) = "Y" Then
                                                strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(dblTmp.Value, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                            Else
                                                strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = Null, "
                                            End If
                                        End If
                                    Else
                                        lkpTmp = arrFieldProp(lngLoop, 44)
                                        If arrFieldProp(lngLoop, 1) <> "A" Then
                                            If NC(lkpTmp.Value(False)) > 0 Or arrFieldProp(lngLoop, 20) = "Y" Then
                                                strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(lkpTmp.Value(False), arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, "N", "") & ", "
                                            Else
                                                strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = Null, "
                                            End If
                                        End If
                                    End If
                                Case "B"
                                    chkTmp = arrFieldProp(lngLoop, 44)
                                    strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = " & SQLFieldType(chkTmp.Checked, arrFieldProp(lngLoop, 1), arrFieldProp(lngLoop, 12), arrFieldProp(lngLoop, 26), intDBType, Nothing, arrFieldProp(lngLoop, 28), "") & ", "
                                Case "P"
                                    picTmp = arrFieldProp(lngLoop, 44)
                                    ' A picture without data in column 46 is cleared to Null; one
                                    ' with data is written after the UPDATE by AppendChunk.
                                    If IsNothing(arrFieldProp(lngLoop, 46)) Then
                                        strUpdateFields = strUpdateFields & arrFieldProp(lngLoop, 0) & " = Null, "
                                    End If
                            End Select
                        End If
                    Next lngLoop

                    'Trim off ', '
                    strUpdateFields = Strings.Left(strUpdateFields, Len(strUpdateFields) - 2) & " "
                    ' The trailing ", " is gone. The row is addressed by ConvertSysRowID and the
                    ' selected row's Tag, formatted for the database by SQLSysRowIDType.
                    strUpdateFields = strUpdateFields & "WHERE " & ConvertSysRowID(strTableName, strSysRowID) & " = " & SQLSysRowIDType(intDBType, lstTemp.Tag, strSysRowIDType, "")
                End If

                ' ValidCol("", 5, ...) is called only for an edit, after the statements are built
                ' and before either one runs.
                If strActivity = "EDIT" Then ValidCol("", 5, False, 0, Nothing, False)

                ' SET NOCOUNT ON suppresses the INSERT's row count, so the SELECT result is what
                ' OpenArraySet reads. SCOPE_IDENTITY returns the identity this INSERT generated.
                If blnAdd And blnMinimum And intDBType = 2 Then
                    strSQL = "SET NOCOUNT ON " & strSQL & " SELECT SCOPE_IDENTITY() As RowID"
                    ' rdoResults is filled only on this path; elsewhere it stays Nothing, which
                    ' the @@IDENTITY fallback below checks.
                    blnTmp = objSWCommonDB.OpenArraySet(strSQL, rdoResults)
                Else
                    If strActivity = "ADD" Then
                        ' For an add, blnTmp records whether the INSERT ran. For any other
                        ' activity the UPDATE runs and the INSERT text is not used.
                        blnTmp = objSWCommonDB.ExecuteSQL(strSQL)
                    Else
                        blnTmp = objSWCommonDB.ExecuteSQL(strUpdateFields)
                    End If
                End If

                ' The audit row is written after the main statement succeeds, and its result is not
                ' checked.
                If m_blnAuditTable And blnTmp Then
                    objSWCommonDB.ExecuteSQL(strSQL2)
                End If

                If Not blnTmp Then
                    ' A failed INSERT or UPDATE leaves the record open, and the save returns False.
                    blnSaved = False
                ElseIf blnAdd Then
                    ' When the new row's ID should come from the identity column but no result set
                    ' came back, as on a database type other than 2, @@IDENTITY is read instead.
                    If blnMinimum And IsNothing(rdoResults) Then
                        strSQL3 = "SELECT @@IDENTITY As RowID"
                        objSWCommonDB.OpenArraySet(strSQL3, rdoResults)
                    End If
                    If Not blnMinimum Then
                        ' Without such a field, the new row is found by the key-field SELECT. If
                        ' that query fails, the screen leaves add mode and refilters, and starts a
                        ' new add only when FilterReference returns False.
                        If Not objSWCommonDB.OpenArraySet(strSQL3, rdoResults) Then
                            strActivity = "NOACT"
                            Default2New = False
                            Default2Replicate = False
                            If Not FilterReference(True, "", False, False) Then AddReference(False)
                        End If
                    End If
                    ' The first field of the first result row is taken as the new row's ID and
                    ' handed to UpdateGrid with True. ValidCol("", 4, ...) then follows, as on the
                    ' edit path.
                    If Not rdoResults.IsEmptySet() Then
                        strTempID = rdoResults.Fields(1).Value
                        UpdateGrid(strTempID, True)
                        ValidCol("", 4, False, 0, Nothing, False)

                        ' The row is selected again so lstTemp.Tag holds the new ID before the
                        ' pictures and large memos are written against it.
                        If IsSelected(grdReference, lstTemp, False) Then
                            For lngLoop = 0 To UBound(arrFieldProp)
                                If arrFieldProp(lngLoop, 16) = "N" Then
                                    Select Case arrFieldProp(lngLoop, 1)
                                        Case "P"
                                            picTmp = arrFieldProp(lngLoop, 44)
                                            If Not IsNothing(arrFieldProp(lngLoop, 46)) Then
                                                strWhere = ConvertSysRowID(strTableName, strSysRowID) & " = " & SQLSysRowIDType(intDBType, lstTemp.Tag, strSysRowIDType, "")
                                                ' A picture's data from column 46 is written to the
                                                ' saved row through AppendChunk, by table, column
                                                ' name and WHERE clause.
                                                objSWCommonDB.AppendChunk(strTableName, arrFieldProp(lngLoop, 0), strWhere, arrFieldProp(lngLoop, 46))
                                            End If
                                        Case "M"
                                            memTmp = arrFieldProp(lngLoop, 44)
                                            If Len(memTmp.Text) > 999999 Then
                                                strWhere = ConvertSysRowID(strTableName, strSysRowID) & " = " & SQLSysRowIDType(intDBType, lstTemp.Tag, strSysRowIDType, "")
                                                ' Only memos over 999,999 characters are written
                                                ' here, matching those left out of the INSERT.
                                                objSWCommonDB.AppendChunk(strTableName, arrFieldProp(lngLoop, 0), strWhere, memTmp.Text)
                                            End If
                                    End Select
                                End If
                            Next lngLoop
                            ' Scatter reloads the screen from the saved row, so the controls show
                            ' what was stored.
                            Scatter(lstTemp, False)
                        End If
                        strActivity = "NOACT"
                    Else
                        ' An empty result means the new row could not be found; the screen leaves
                        ' add mode and refilters, adding a new record only when FilterReference
                        ' returns False.
                        strActivity = "NOACT"
                        If Not FilterReference(True, "", False, False) Then AddReference(False)
                    End If
                Else
                    ' For an edit, pictures and oversized memos are written after the UPDATE,
                    ' against the same selected row.
                    For lngLoop = 0 To UBound(arrFieldProp)
                        If arrFieldProp(lngLoop, 16) = "N" Then
                            Select Case arrFieldProp(lngLoop, 1)
                                Case "P"
                                    picTmp = arrFieldProp(lngLoop, 44)
                                    If Not IsNothing(arrFieldProp(lngLoop, 46)) Then
                                        strWhere = ConvertSysRowID(strTableName, strSysRowID) & " = " & SQLSysRowIDType(intDBType, lstTemp.Tag, strSysRowIDType, "")
                                        objSWCommonDB.AppendChunk(strTableName, arrFieldProp(lngLoop, 0), strWhere, arrFieldProp(lngLoop, 46))
                                    End If
                                Case "M"
                                    memTmp = arrFieldProp(lngLoop, 44)
                                    If Len(memTmp.Text) > 999999 Then
                                        strWhere = ConvertSysRowID(strTableName, strSysRowID) & " = " & SQLSysRowIDType(intDBType, lstTemp.Tag, strSysRowIDType, "")
                                        objSWCommonDB.AppendChunk(strTableName, arrFieldProp(lngLoop, 0), strWhere, memTmp.Text)
                                    End If
                            End Select
                        End If
                    Next lngLoop
                    ' The edited row keeps its ID, so the grid is updated from lstTemp.Tag with
                    ' False, and the row is then reselected and scattered.
                    strTempID = lstTemp.Tag
                    UpdateGrid(strTempID, False)
                    ValidCol("", 4, False, 0, Nothing, False)
                    If IsSelected(grdReference, lstTemp, False) Then
                        Scatter(lstTemp, False)
                    End If
                    strActivity = "NOACT"
                End If
            End If
        End If
        If blnSaved Then
            ' A row lock is released only after a successful save of an existing row when
            ' bolBusLock is set; an add has no locked row to release.
            If bolBusLock And Not blnAdd Then
                UtilityData.RowUnLock(objSWCommonDB, strTableName, lstTemp.Tag)
            End If
            UpdateControls(False)
            ' Focus goes back to the grid only when it can take focus, being enabled and visible.
            If grdReference.Enabled And grdReference.Visible Then grdReference.Focus()
            If RefreshGridAfterSave Then RefreshGrid()
        Else
            ' On a refused or failed save the controls are restored, but strActivity is left as it
            ' was, so the record stays in its add or edit state.
            UpdateControls(False)
        End If
        On Error Resume Next
        ' The control is re-enabled on every path that reached the save, again ignoring any error
        ' from the property.
        Enabled = True
        On Error GoTo 0
        Cursor = Windows.Forms.Cursors.Default
        tabReference.SelectedIndex = lngHoldTab

        ' True only when validation passed and the INSERT or UPDATE ran. Failures of the audit
        ' INSERT, the row lookup or the chunk writes do not change it.
        SaveReference = blnSaved

    End Function

End Class
