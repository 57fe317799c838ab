' Builds the field table for one reference table. It reads the RefColumn layout rows for
' TableNumber, filtered by the flags, custom tabs and hidden flags, and copies each row into
' arrFieldProp. While walking the rows it also builds the scatter column, table and join strings,
' and hands reference fields to CommonRef.BuildReferenceStrings. Most type codes get a WinForms
' control, made directly or by the Set…Properties helpers, and stored in slot 44 of that row. Once
' every row is done, SetupUDFGrids lays out the container tabs, and FormatTabList keeps the custom
' tab filter numeric.
Imports CommonDBLayer
Imports IxvaRio
Imports ValvoTo
Imports ZenveTec

Partial Public Class clsReference

    Private Function SetupControls() As Boolean
        Dim objSettingsInfo As Object = Nothing
        Dim intNumFields As Integer, intCount As Integer, objControl As Windows.Forms.Control = Nothing
        Dim lngUDFTop As Long, lngUDFLeft As Long

        Dim blnOK As Boolean, strSQL As String

        blnOK = True
        lngUDFTop = 0       ' Top property of first UDF field.

        'need to pass current flags to the settings lookup, CustomHiddenFlags
        strSQL = "SELECT RefColumn.SLABEL, RefColumn.CNAME, RefColumn.DESCRIPTION, RefColumn.CSIZE, RefColumn.CHEIGHT, " & _
            "RefColumn.CMASK, RefColumn.CMASK_CHAR_TABLE, RefColumn.CTYPE, RefColumn.CREQ, RefColumn.CDEFVAL, " & _
            "RefColumn.CPROP, RefColumn.CMAXCHARS, RefColumn.CUCASE, RefColumn.CINTDIGITS, RefColumn.CDECDIGITS, " & _
            "RefColumn.COL_ID, RefColumn.CCOMBO, RefColumn.ENCRYPT, RefColumn.CTOP, RefColumn.CLEFT, " & _
            "RefColumn.TAB, RefColumn.SEQNAME, RefColumn.SEQFIELDNAME, RefColumn.VISIBLE, RefColumn.ENABLED, " & _
            "RefColumn.REFERENCE, RefColumn.LINK_TAB_LINKID, RefColumn.LINK_COL_ID, RefColumn.LINK_DISP_COL_ID, " & _
            "RefColumn.LABELTEXT, RefColumn.DEFNULL, RefColumn.INCLTIME, RefColumn.DEFAULTFOCUS, RefColumn.CONTAINER_COL_ID, " & _
            "RefColumn.CONTAINER_TAB, RefColumn.FONTNAME, RefColumn.FONTSIZE, RefColumn.FONTBOLD, RefColumn.FONTITALIC, " & _
            "RefColumn.BUTTONTYPE, RefColumn.UDFTABS, RefColumn.UDFTABSPERROW, UDFRefColumn.CTYPE, " & _
            "RefColumn.TabIndex, RefColumn.UseRTF, RefColumn.CheckType, RefColumn.CImage, RefColumn.TabStop, " & _
            "RefColumn.MultiLine, RefColumn.LBLFONTNAME, RefColumn.LBLFONTSIZE, RefColumn.LBLFONTBOLD, " & _
            "RefColumn.LBLFONTITALIC, RefColumn.DateSpinner, RefColumn.DateDrop, RefColumn.MemoLabelLeft, " & _
            "RefColumn.UseAMPM, RefColumn.SoundEx, RefColumn.SoundExFieldName, RefColumn.CustomFormat, " & _
            "RefColumn.ComboNotReq, RefColumn.URL, RefColumn.LineType, RefColumn.MinValue, RefColumn.MaxValue, " & _
            "RefColumn.ResizeField, RefColumn.AllowDblClick, RefColumn.DistanceFromBottom, " &
            "RefColumn.NoBorder, UDFRefColumn.UDFTABS, UDFRefColumn.UDFTABSPERROW " & _
            "FROM RefColumn LEFT JOIN REFCOLUMN AS UDFRefColumn ON " & _
            "(RefColumn.CONTAINER_COL_ID = UDFRefColumn.COL_ID) AND " & _
                "(RefColumn.TAB_LINKID = UDFRefColumn.TAB_LINKID) " & _
            "WHERE RefColumn.TAB_LINKID = " & TableNumber & " AND (RefColumn.HiddenField <> 'Y' OR RefColumn.HiddenField Is Null) "

        'Only select columns from specified tabs where appropriate.
        If InStr(m_strFlags, "DPS") > 0 And Len(Trim(CustomTabs)) > 0 Then
            ' FormatTabList returns only comma-prefixed numbers, and the leading 0 keeps the list
            ' valid when nothing parses. For example, CustomTabs "2, x,5" gives "IN (0,2,5)", and
            ' "abc" gives "IN (0)".
            strSQL = strSQL & "AND (RefColumn.Container_Tab IN (0" & FormatTabList(CustomTabs) & ") OR RefColumn.Container_Tab Is Null) "
        End If

        'can apply actual filter here
        strSQL = strSQL & "AND (RefColumn.Flags Is Null OR RefColumn.Flags = '' OR RefColumn.Flags = '" & Replace(CStr(CustomHiddenFlags), "'", "''") & "')"
        ' The row order becomes each field's arrFieldProp index and its control's Tag, so changing
        ' this ordering renumbers every field.
        strSQL = strSQL & "ORDER BY RefColumn.TabIndex, RefColumn.TAB, RefColumn.CONTAINER_TAB, RefColumn.CONTAINER_CTOP, RefColumn.CONTAINER_CLEFT, RefColumn.CTOP, RefColumn.CLEFT, RefColumn.COLUMN_REF, RefColumn.COL_ID"
        ' On failure nothing is read or built, and arrFieldProp keeps its old contents. On success
        ' objSettingsInfo is indexed (row, column) by the SELECT order, so column 7 is CTYPE and
        ' column 20 is TAB.
        If objRefCommonDB.OpenSQL(strSQL, objSettingsInfo) = False Then
            blnOK = False
        Else
            ' UBound of dimension 1 is the last row index, so the loop below runs 0 To
            ' intNumFields inclusive.
            intNumFields = UBound(objSettingsInfo, 1)
            ' ReDim without Preserve discards any earlier field table and gives each row slots 0
            ' to 50.
            ReDim arrFieldProp(intNumFields, 50)
            lngUDFLeft = 0

            ' The scatter strings are rebuilt from scratch on each call, so fields are never
            ' appended twice.
            strScatterCols = ""
            strScatterTables = WF2(UCase(strTableName), intDBType)
            strScatterJoin = ""
            'Walk through the returned rows and set the properties in array.
            For intCount = 0 To intNumFields
                ' Slot 0 holds the upper-cased column name, used for the scatter list. Slot 1
                ' holds the upper-cased type code (column 7), which drives the Select Case below.
                arrFieldProp(intCount, 0) = UCase(objSettingsInfo(intCount, 1))
                arrFieldProp(intCount, 8) = CC(objSettingsInfo(intCount, 0))
                arrFieldProp(intCount, 11) = CC(objSettingsInfo(intCount, 2))
                arrFieldProp(intCount, 1) = UCase(CC(objSettingsInfo(intCount, 7)))
                arrFieldProp(intCount, 2) = UCase(objSettingsInfo(intCount, 8))
                arrFieldProp(intCount, 3) = objSettingsInfo(intCount, 9)
                arrFieldProp(intCount, 4) = UCase(objSettingsInfo(intCount, 10))
                arrFieldProp(intCount, 5) = NC(objSettingsInfo(intCount, 11))
                arrFieldProp(intCount, 21) = CC(objSettingsInfo(intCount, 6))
                arrFieldProp(intCount, 6) = UCase(objSettingsInfo(intCount, 5))
                arrFieldProp(intCount, 19) = ""
                ' A null value defaults the flag to "N" instead of passing DBNull into UCase.
                arrFieldProp(intCount, 7) = IIf(Not IsDBNull(objSettingsInfo(intCount, 12)), UCase(objSettingsInfo(intCount, 12)), "N")
                arrFieldProp(intCount, 9) = IIf(Not IsDBNull(objSettingsInfo(intCount, 16)), UCase(objSettingsInfo(intCount, 16)), "N")
                arrFieldProp(intCount, 10) = objSettingsInfo(intCount, 15)
                arrFieldProp(intCount, 12) = IIf(Not IsDBNull(objSettingsInfo(intCount, 17)), UCase(objSettingsInfo(intCount, 17)), "N")
                arrFieldProp(intCount, 13) = Trim(CC(objSettingsInfo(intCount, 21)))
                arrFieldProp(intCount, 14) = Trim(CC(objSettingsInfo(intCount, 22)))
                ' These Y/N slots store "Y" only when the value is exactly "Y". Anything else,
                ' including a null, is stored as "N".
                arrFieldProp(intCount, 15) = IIf(CC(objSettingsInfo(intCount, 24)) = "Y", "Y", "N")
                ' Slot 30 is set to the Boolean True, not a "Y"/"N" string like its neighbours.
                arrFieldProp(intCount, 30) = True
                arrFieldProp(intCount, 29) = IIf(CC(objSettingsInfo(intCount, 55)) = "Y", "Y", "N")
                arrFieldProp(intCount, 18) = IIf(CC(objSettingsInfo(intCount, 23)) = "Y", "Y", "N")
                'default focus
                If InStr("U|L|F|T|O|Z|H", arrFieldProp(intCount, 1)) > 0 Then
                    ' For these types this overrides the column 23 value set just above. An empty
                    ' type code also matches, because InStr returns 1 for an empty search string.
                    arrFieldProp(intCount, 18) = "Y"
                End If
                arrFieldProp(intCount, 16) = IIf(CC(objSettingsInfo(intCount, 25)) = "Y", "Y", "N")
                ' Turns the stored one-based TAB value into a zero-based index. For example, TAB 3
                ' gives 2, and 0 stays 0.
                arrFieldProp(intCount, 17) = IIf(NC(objSettingsInfo(intCount, 20)) <> 0, NC(objSettingsInfo(intCount, 20)) - 1, 0)
                arrFieldProp(intCount, 20) = IIf(CC(objSettingsInfo(intCount, 30)) = "Y", "Y", "N")
                arrFieldProp(intCount, 26) = IIf(CC(objSettingsInfo(intCount, 31)) = "Y", "Y", "N")
                'Added new Use AM/PM check box.
                arrFieldProp(intCount, 28) = IIf(CC(objSettingsInfo(intCount, 45)) = "Y", "Y", "N")
                arrFieldProp(intCount, 31) = IIf(CC(objSettingsInfo(intCount, 57)) = "Y", "Y", "N")
                arrFieldProp(intCount, 32) = Trim(CC(objSettingsInfo(intCount, 58)))
                arrFieldProp(intCount, 33) = IIf(CC(objSettingsInfo(intCount, 60)) = "Y", "Y", "N")
                arrFieldProp(intCount, 34) = CC(objSettingsInfo(intCount, 61))
                arrFieldProp(intCount, 35) = IIf(CC(objSettingsInfo(intCount, 65)) = "Y", "Y", "N")
                arrFieldProp(intCount, 37) = IIf(CC(objSettingsInfo(intCount, 66)) = "Y", "Y", "N")
                arrFieldProp(intCount, 36) = NC(objSettingsInfo(intCount, 67))
                arrFieldProp(intCount, 38) = NC(objSettingsInfo(intCount, 33))
                arrFieldProp(intCount, 39) = NC(objSettingsInfo(intCount, 34))
                'mvarSoundExFieldName.
                arrFieldProp(intCount, 40) = CC(objSettingsInfo(intCount, 42))

                arrFieldProp(intCount, 41) = NC(objSettingsInfo(intCount, 18))

                arrFieldProp(intCount, 42) = NC(objSettingsInfo(intCount, 19))

                arrFieldProp(intCount, 44) = Nothing
                arrFieldProp(intCount, 45) = Nothing            ' VB Object.
                ' Slot 43 keeps the raw column 39 value, which the "U" case below also tests to
                ' choose between a button and a ToolStripButton.
                arrFieldProp(intCount, 43) = objSettingsInfo(intCount, 39)

                ' Defaults to one row of tabs. This stays whenever the tab count does not exceed
                ' the tabs per row, for example 3 tabs at 4 per row.
                arrFieldProp(intCount, 47) = 1
                If NC(objSettingsInfo(intCount, 69)) > NC(objSettingsInfo(intCount, 70)) Then
                    ' Works out how many rows of tabs the container needs, using its UDFTABS
                    ' (column 69) and UDFTABSPERROW (column 70). For example, 7 tabs at 3 per row
                    ' gives 2.33, which rounds up to 3, and 9 at 3 per row gives exactly 3.
                    arrFieldProp(intCount, 47) = Math.Ceiling(NC(objSettingsInfo(intCount, 69)) / NC(objSettingsInfo(intCount, 70)))
                End If
                ' Slot 27 stays empty unless the type is N, S or A and column 14 gives a positive
                ' count of decimal digits.
                arrFieldProp(intCount, 27) = ""
                If arrFieldProp(intCount, 1) = "N" Or arrFieldProp(intCount, 1) = "S" Or arrFieldProp(intCount, 1) = "A" Then
                    If NC(objSettingsInfo(intCount, 14)) > 0 Then
                        arrFieldProp(intCount, 27) = "0." & PadLeft("", CInt(NC(objSettingsInfo(intCount, 14))), "0")
                    End If
                End If

                ' The row itself is overwritten with the zero-based tab, so the Set…Properties
                ' helpers called below receive the adjusted value rather than the stored one.
                objSettingsInfo(intCount, 20) = IIf(NC(objSettingsInfo(intCount, 20)) > 0, NC(objSettingsInfo(intCount, 20)) - 1, 0)
                ' These layout and action types have no data column. Each one adds an empty
                ' literal aliased to the field name, so it still has a column in the scatter
                ' select.
                If arrFieldProp(intCount, 1) <> "L" And arrFieldProp(intCount, 1) <> "F" And arrFieldProp(intCount, 1) <> "U" And arrFieldProp(intCount, 1) <> "T" And arrFieldProp(intCount, 1) <> "O" And arrFieldProp(intCount, 1) <> "Z" And arrFieldProp(intCount, 1) <> "I" And arrFieldProp(intCount, 1) <> "H" Then
                    If arrFieldProp(intCount, 16) = "Y" Then
                        ' On failure this returns at once. The scatter strings are left untrimmed,
                        ' SetupUDFGrids is not run, and later rows of arrFieldProp are left
                        ' unfilled.
                        If Not CommonRef.BuildReferenceStrings(objRefCommonDB, arrFieldProp, intDBType, TableNumber, strTableName, objSettingsInfo, intCount, strScatterTables, strScatterJoin, strScatterCols) Then
                            blnOK = False
                            Return blnOK
                        End If
                    Else
                        ' A plain field is read straight from the main table, qualified by its
                        ' name.
                        strScatterCols = strScatterCols & strTableName & "." & arrFieldProp(intCount, 0) & ", "
                    End If
                Else
                    strScatterCols = strScatterCols & "'' As " & arrFieldProp(intCount, 0) & ", "
                End If

                ' Reset for each row, so a type code with no matching Case leaves slot 44 as the
                ' Nothing set above, not the previous row's control.
                objControl = Nothing
                Select Case arrFieldProp(intCount, 1)
                    Case "F"
                        ' Frame.
                        If CC(objSettingsInfo(intCount, 68)) = "Y" Then
                            ' Column 68 chooses a borderless Panel instead of a GroupBox for the
                            ' frame.
                            objControl = New Windows.Forms.Panel
                        Else
                            objControl = New Windows.Forms.GroupBox
                        End If
                        ' Tag records the row index, which links the control back to its
                        ' arrFieldProp row.
                        objControl.Tag = intCount

                    Case "T"
                        ' Tab Control.
                        objControl = New System.Windows.Forms.TabControl
                        objControl.Tag = intCount

                    Case "C"
                        ' Slot 9, taken from column 16, turns a character field into a lookup
                        ' control instead of a text control.
                        If arrFieldProp(intCount, 9) = "Y" Then
                            objControl = SetLookupProperties(objSettingsInfo, intCount)
                        Else
                            objControl = SetTextProperties(objSettingsInfo, intCount)
                        End If

                    Case "D"
                        objControl = SetDateProperties(objSettingsInfo, intCount)

                    Case "N", "S", "A"
                        If arrFieldProp(intCount, 9) = "Y" Then
                            objControl = SetLookupProperties(objSettingsInfo, intCount)
                        Else
                            objControl = SetDoubleProperties(objSettingsInfo, intCount)
                        End If

                    Case "B"
                        objControl = SetCheckBoxProperties(objSettingsInfo, intCount)

                    Case "M"
                        objControl = SetMemoProperties(objSettingsInfo, intCount)

                    Case "P"
                        'No picture handling at the moment.
                        objControl = New Windows.Forms.PictureBox
                        objControl.Tag = intCount

                    Case "L"
                        objControl = New Windows.Forms.Label
                        objControl.Tag = intCount

                    Case "I"
                        objControl = New Windows.Forms.PictureBox
                        objControl.Tag = intCount

                    ' Types U, O, H and Z all force slot 15 to "Y", overriding the column 24
                    ' value.
                    Case "U"
                        'Use toolstripbutton for runbutton
                        arrFieldProp(intCount, 15) = "Y"

                        ' A zero column 39 makes an ordinary Button. Otherwise a ToolStripButton
                        ' goes straight into slot 44, leaving objControl as Nothing so the
                        ' assignment below does not overwrite it.
                        If NC(objSettingsInfo(intCount, 39)) = 0 Then
                            objControl = New Windows.Forms.Button
                            objControl.Tag = intCount
                        Else
                            arrFieldProp(intCount, 44) = New Windows.Forms.ToolStripButton
                            arrFieldProp(intCount, 44).Tag = intCount
                        End If

                    Case "O"
                        arrFieldProp(intCount, 15) = "Y"
                        objControl = New Windows.Forms.RadioButton
                        objControl.Tag = intCount

                    Case "H"
                        arrFieldProp(intCount, 15) = "Y"
                        objControl = New Windows.Forms.CheckBox
                        objControl.Tag = intCount

                    Case "Z"
                        arrFieldProp(intCount, 15) = "Y"
                        objControl = New CyleNix.clsTextBox
                        objControl.Tag = intCount

                End Select

                ' Only an actual Control is stored here, so the ToolStripButton branch keeps its
                ' own slot 44 value.
                If Not IsNothing(objControl) Then
                    arrFieldProp(intCount, 44) = objControl
                End If

            Next

            ' Drops the trailing ", " left by the last column added, giving a list ready for a
            ' SELECT.
            strScatterCols = Left(strScatterCols, Len(strScatterCols) - 2)
            ' The five-character trim is guarded, because Left with a negative length would raise
            ' an error on an empty join string.
            If strScatterJoin <> "" Then
                strScatterJoin = Left(strScatterJoin, Len(strScatterJoin) - 5)
            End If

            ' Setup any controls in Container tabs (UDF Tabs).
            SetupUDFGrids(lngUDFTop, lngUDFLeft)
        End If

        ' This is True unless OpenSQL failed. A BuildReferenceStrings failure has already returned
        ' False above.
        Return blnOK

    End Function

    ''' <summary>
    ''' Builds the tab filter text for the IN clause. Each comma-separated item that parses as a
    ''' whole number adds ",n", and any other item is skipped, so an empty or non-numeric list
    ''' returns "".
    ''' </summary>
    Private Function FormatTabList(ByVal strList As String) As String
        Dim strResult As String = ""
        Dim lngValue As Long
        For Each strItem As String In Split(CStr(strList), ",")
            ' The Integer style with invariant culture accepts surrounding spaces and a leading
            ' sign. The value is then written back with ToString, so only digits and an optional
            ' minus sign reach the SQL.
            If Long.TryParse(Trim(strItem), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, lngValue) Then
                strResult = strResult & "," & lngValue.ToString(Globalization.CultureInfo.InvariantCulture)
            End If
        Next
        Return strResult
    End Function

End Class
