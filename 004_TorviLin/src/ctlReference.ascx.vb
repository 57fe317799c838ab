Option Strict Off
Option Explicit On

Imports CommonDBLayer
Imports TorviLin.CommonRef

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

	'This stores the full string made up of table1.field1 = table2.field2 (for second populating)
	'This stores the full string made up of table3.field3 (for second populating)
	'This stores the from and where clause from access so that you may filter selections made through access

	'Fault 5089

	''TableNumber assigned by QueryBuilder (if left as zero indicates no QueryBuilder used, just SysRowID as Key)
	Private m_lngTableNumber As Long

    ''' <summary>
    ''' Returns False when any query fails or the final query returns no rows. On success it reloads
    ''' the grid, appends a totals row when a column is marked for summing, and reselects
    ''' strSaveSysRowID when it is present.
    ''' </summary>
    Private Function FillGrid(Optional ByVal strSaveSysRowID As String = "", _
                Optional ByVal strWhere As String = "", _
                Optional ByVal v_strFrom As String = "", _
                Optional ByVal v_blnForceSearch As Boolean = False) As Boolean
        'Fault 9688 duplicate records in list view for table with multiple relationships
        'this can occur with joins between QBE1 and a QBE table...which results in QBE records
        '
        'g_lngTotalRecords is a global variable used to display record count
        Dim strCountSQL As String
        Dim rsTemp As Arrayset = Nothing
        Dim lngTotalRecords As Long
        Dim lngRetrieveRecords As Long
        Dim intSelectedItem As Integer
        Dim frmRetr As frmRetrieve
        Dim blnSuccess As Boolean
        Dim strFromTemp As String
        Dim arrSummingCols() As Double
        Dim blnSummingData As Boolean
        Dim strSelect As String
        Dim strOrderBy As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        'BUG 3549 02.05.02
        Dim intColSortNo As Integer
        Dim varTempValue As Object = Nothing
        Dim objItem As ListViewItem = Nothing
        Dim objItemSub As ListViewItem.ListViewSubItem 'Fault 3545

        blnSuccess = True

        strFromTemp = strFrom

        strSelect = "SELECT "

        'Fault 7560.
        'For qbf on Base table only, if lookup table is specified then dont use the From or Join generated
        'by delphi, use ours (with the distinct added as we must return only distinct records)
        'If the user has entered criteria on a lookup table, the number of records should be less than total / records

        If Len(Trim(m_strQBFROM)) > 0 And InStr(strFrom, m_strQBFROM) = 0 Then
            strFromTemp = m_strQBFROM
            strSelect = "SELECT DISTINCT "
        End If


        ' One running total per data column, indexed 0 to 29, so column i of the grid sums into
        ' slot i - 1.
        ReDim arrSummingCols(29)
        For i = 0 To 29
            arrSummingCols(i) = 0
        Next i

        If strWhere <> vbNullString Then
            strWhere = "WHERE " & strWhere & " "
        End If

        'Fault 10910 - Query By Form setting the Where clause to one record prevented the free text search from working on the screen.
        If m_strQBWhere <> vbNullString Then
            If strWhere = vbNullString Then
                strWhere = "WHERE " & m_strQBWhere
            Else
                strWhere = strWhere & " AND " & m_strQBWhere
            End If
        End If

        'Fault 14088 Added where clause from view update...
        If strDefWhereClause <> vbNullString Then
            If strWhere = vbNullString Then
                strWhere = "WHERE " & strDefWhereClause
            Else
                strWhere = strWhere & " AND " & strDefWhereClause
            End If
        End If

        If WhereClause <> vbNullString Then
            If strWhere = vbNullString Then
                strWhere = "WHERE " & WhereClause
            Else
                strWhere = strWhere & " AND " & WhereClause
            End If
        End If

        If Len(Trim$(WhereClauseInitial)) > 0 Then
            If Len(Trim$(strWhere)) = 0 Then
                strWhere = "WHERE " & WhereClauseInitial
            Else
                strWhere = strWhere & " AND " & WhereClauseInitial
            End If
            ' WhereClauseInitial is cleared once it is used, so it filters only the first fill.
            WhereClauseInitial = ""
        End If

        m_strSWWhere = ""
        If Len(strWhere) > 0 Then
            ' Saves the filter without its leading "WHERE " (6 characters) and before strJoin is
            ' added. For example, "WHERE Status = 'A' " is saved as "Status = 'A' ".
            m_strSWWhere = Strings.Right(strWhere, Len(strWhere) - 6)
        End If

        m_strSWOrderBy = ""

        strOrderBy = ""
        'BUG 3549 02.05.02
        'ascending and descending order from grid
        'NOTE - all columns must be ascending for DISTINCT to work
        k = UBound(arrSort, 2)
        If k >= 0 Then 'if any sort exists
            strOrderBy = "ORDER BY "
            For intColSortNo = 0 To k
                If arrSort(1, intColSortNo) <> "NONE" Then
                    strOrderBy = strOrderBy & arrSort(0, intColSortNo) & " " & arrSort(1, intColSortNo) & ", "
                End If
            Next intColSortNo
            'trim off final comma.
            If Len(strOrderBy) > 9 Then
                ' "ORDER BY " is 9 characters, so a longer string means at least one column was
                ' added. This drops the trailing ", ", turning "ORDER BY Name ASC, " into "ORDER
                ' BY Name ASC". If nothing was added, the clause is dropped entirely.
                strOrderBy = Strings.Left(strOrderBy, Len(strOrderBy) - 2)
                m_strSWOrderBy = strOrderBy
            Else
                strOrderBy = ""
            End If
        End If


        ' strJoin is added after m_strSWWhere is saved, so the saved filter never contains the
        ' join condition.
        If strJoin <> vbNullString Then
            If strWhere <> vbNullString Then
                strWhere = strWhere & " AND " & strJoin
            Else
                strWhere = "WHERE " & strJoin
            End If
        End If


        ' This first count covers the base table with only the default and WhereClause filters. It
        ' ignores search, query-by-form and join criteria, so it gives the overall table total
        ' shown on the status bar.
        strCountSQL = strSelect & "Count(*) " & "FROM " & strTableName

        Dim strEmbeddedCode As String = ""
        'Check for Web Files and WHERE Clause on Tables Tab, need this
        ' new select Count(*) statement
        If Len(Trim(strDefWhereClause)) > 0 Then
            strEmbeddedCode = " WHERE " & strDefWhereClause
        End If
        If Len(Trim(WhereClause)) > 0 Then
            If Len(strEmbeddedCode) > 0 Then
                strEmbeddedCode &= " AND " & WhereClause
            Else
                strEmbeddedCode &= " WHERE " & WhereClause
            End If
        End If

        If objSWCommonDB.OpenArraySet(strCountSQL & strEmbeddedCode, rsTemp) = False Then
            blnSuccess = False
        Else
            ' On an empty set m_lngTotalRecords keeps its previous value.
            If rsTemp.IsEmptySet = False Then
                m_lngTotalRecords = rsTemp.Fields(1).Value
            End If
            ' The select is wrapped as a subquery so that DISTINCT and the joins apply before
            ' counting. The result is the number of rows the grid would actually load.
            strCountSQL = "SELECT Count(*) FROM (" & strSelect & ConvertSysRowID(strTableName, strSysRowID) & " AS SysRowID" & " FROM " & strFromTemp & " " & strWhere & ") Temp"
            If objSWCommonDB.OpenArraySet(strCountSQL, rsTemp) = False Then
                blnSuccess = False
            Else
                lngTotalRecords = rsTemp.Fields(1).Value
                lngRetrieveRecords = lngTotalRecords
                ' Limiting only happens when the count exceeds MaxRows and retrieve-all is off.
                ' SilentCount caps at MaxRows without asking. Otherwise frmRetrieve returns the
                ' number the user chose in its MaxRows.
                If lngTotalRecords > MaxRows And m_blnRetrieveAll = False Then
                    If SilentCount = True Then
                        lngRetrieveRecords = MaxRows
                    Else
                        frmRetr = New frmRetrieve
                        frmRetr.Icon = Me.ParentForm.Icon
                        frmRetr.MaxRecords = lngTotalRecords
                        frmRetr.MaxRows = MaxRows
                        frmRetr.ShowDialog(Me)
                        lngRetrieveRecords = frmRetr.MaxRows
                        frmRetr.Close()
                        frmRetr.Dispose()
                        frmRetr = Nothing
                    End If

                    'moved to after retrieve screen
                    SetStatusBar(m_lngTotalRecords, lngRetrieveRecords, lngTotalRecords, 0, 0)

                    'If Using MSSqlServer  Top command is used 
                    'If Using Access Then TOP Command won't work So This section will implement this in Memory
                    'Instead - a call to Recordset.MaxRecords can be made before calling the recordset.

                    Select Case intDBType 'Fault 3778
                        ' On Access, ORDER BY is added when there are 1000 rows or fewer, when
                        ' SilentSort is set, or when the user agrees to the warning. If the user
                        ' declines, the rows load unsorted.
                        Case 0 ' Access
                            strCountSQL = strSelect & "TOP " & lngRetrieveRecords & " " & ConvertSysRowID(strTableName, strSysRowID) & " AS SysRowID" & ", " & strColumns & " FROM " & strFromTemp & " " & strWhere

                            'Fault 5089
                            'if less than 1000 we can still make sure the sort is applied.
                            If lngTotalRecords <= 1000 Then
                                strCountSQL = strCountSQL & " " & strOrderBy
                            Else
                                'Order By occurs on client if SQL is too large but I want the user to know this
                                If SilentSort = True Then
                                    strCountSQL = strCountSQL & " " & strOrderBy
                                Else
                                    'Fault 2141 The record set sorted does not work in v4.0
                                    If MsgBox("You have asked to sort a large number of records.  Continue with Sort?", vbYesNo + vbExclamation, "Performance Warning") = vbYes Then
                                        strCountSQL = strCountSQL & " " & strOrderBy
                                    End If

                                End If
                            End If
                        Case Else 'Not using Access
                            ' MaxRecords stays set only for the next OpenArraySet. It is reset to
                            ' 0 on both outcomes so that later queries are not capped. MySQL has no
                            ' TOP, so there MaxRecords alone caps the rows.
                            objSWCommonDB.MaxRecords = lngRetrieveRecords
                            strCountSQL = strSelect & IIf(intDBType = 3, "", "TOP " & lngRetrieveRecords & " ") & ConvertSysRowID(strTableName, strSysRowID) & " AS SysRowID" & ", " & strColumns & " FROM " & strFromTemp & " " & strWhere & " " & strOrderBy
                    End Select

                Else 'lngTotalRecords <= MaxRows
                    SetStatusBar(m_lngTotalRecords, lngRetrieveRecords, lngTotalRecords, 0, 0)
                    strCountSQL = strSelect & ConvertSysRowID(strTableName, strSysRowID) & " AS SysRowID" & ", " & strColumns & " FROM " & strFromTemp & " " & strWhere & " " & strOrderBy
                End If


                If objSWCommonDB.OpenArraySet(strCountSQL, rsTemp) = False Then
                    'this call sets a stack wizard common db variable
                    objSWCommonDB.MaxRecords = 0
                    blnSuccess = False
                Else
                    'this call sets a stack wizard common db variable
                    objSWCommonDB.MaxRecords = 0

                    If Not rsTemp.IsEmptySet Then
                        With grdReference

                            blnSummingData = False

                            ' If the saved SysRowID is not found, the first row ends up selected.
                            intSelectedItem = 0

                            ' Field 1 is SysRowID, so the data columns are fields 2 to Count.
                            ' Field i + 1 matches arrSearch row i - 1.
                            j = rsTemp.Fields.Count - 1

                            'don't sort grid if loading from db
                            .Sorting = Windows.Forms.SortOrder.None

                            .Items.Clear()

                            rsTemp.MoveFirst()

                            Do While rsTemp.EOF = False

                                objItem = .Items.Add(rsTemp.Fields(1).Value)
                                objItem.Tag = rsTemp.Fields(1).Value

                                For i = 1 To j
                                    ' arrSearch columns used here: 0 is the field name, 5 the type
                                    ' code, 6 the sum flag, 13 is passed to CheckDecrypt, 14 the
                                    ' date-with-time flag and 19 the display format or percent
                                    ' marker.
                                    If arrSearch(i - 1, 5) = "N" Or arrSearch(i - 1, 5) = "S" Or arrSearch(i - 1, 5) = "A" Then
                                        varTempValue = CheckDecrypt(arrSearch(i - 1, 13), rsTemp.Fields(i + 1).Value, True, arrSearch(i - 1, 5))

                                        'Fault 4532 - Only display field on screen if listed on property screen
                                        k = FindPropRow(arrSearch(i - 1, 0), arrFieldProp, -1)
                                        ' Index 27 of a property row holds its format string. It
                                        ' applies only when the field has a property row.
                                        If k >= 0 Then
                                            If Len(arrFieldProp(k, 27)) > 0 Then
                                                varTempValue = Format$(varTempValue, arrFieldProp(k, 27))
                                            End If
                                        End If

                                        ' The value is added to the total after the property
                                        ' format but before the column 19 format or "%" suffix is
                                        ' applied.
                                        If arrSearch(i - 1, 6) = "Y" Then
                                            blnSummingData = True
                                            arrSummingCols(i - 1) = arrSummingCols(i - 1) + NC(varTempValue)
                                        End If 'summing column

                                        '20020719 fault 4180 percentage character in case code is '%' if 19 character exists
                                        If Len(arrSearch(i - 1, 19)) > 0 Then
                                            ' "PERCENT", or any code containing "%", appends "%"
                                            ' instead of formatting, so 12.5 becomes "12.5%".
                                            If arrSearch(i - 1, 19) = "PERCENT" Or InStr(arrSearch(i - 1, 19), "%") > 0 Then
                                                varTempValue = varTempValue & "%"
                                            Else
                                                varTempValue = Format$(varTempValue, arrSearch(i - 1, 19))
                                            End If
                                        End If


                                    ElseIf arrSearch(i - 1, 5) = "D" Then
                                        ' Reset so that an empty date leaves the cell blank rather
                                        ' than carrying the previous column's value.
                                        varTempValue = Nothing
                                        If Not IsEmptyDate(rsTemp.Fields(i + 1).Value) Then
                                            If arrSearch(i - 1, 14) = "Y" Then
                                                varTempValue = Format$(rsTemp.Fields(i + 1).Value, "Short Date") & " " & Format$(rsTemp.Fields(i + 1).Value, "Medium Time")
                                            Else
                                                varTempValue = Format$(rsTemp.Fields(i + 1).Value, "Short Date")
                                            End If
                                        End If

                                    ElseIf arrSearch(i - 1, 5) = "B" Then
                                        ' Numeric flags show "No" for 0 and "Yes" for any other
                                        ' number. Text flags show "Yes" only for "Y".
                                        If IsNumeric(rsTemp.Fields(i + 1).Value) Then
                                            varTempValue = IIf(rsTemp.Fields(i + 1).Value = 0, "No", "Yes")
                                        Else
                                            varTempValue = IIf(rsTemp.Fields(i + 1).Value = "Y", "Yes", "No")
                                        End If

                                    'faults 11652 & 11653
                                    Else 'A, O
                                        'BUG 1383 25.04.01 Trim trailing spaces from text fields
                                        'BUG 1395 26.04.01 Check if fields are encrypted and if find user has access to them
                                        varTempValue = RTrim$(CheckDecrypt(arrSearch(i - 1, 13), rsTemp.Fields(i + 1).Value, True, arrSearch(i - 1, 5)))

                                    End If

                                    'Replaced for performance
                                    RaiseEvent FillingOfGrid(TableNumber, "MAIN", arrSearch(i - 1, 0), objItem, varTempValue)


                                    'Replaced for performance
                                    objItemSub = objItem.SubItems.Add("")
                                    ' A value of Nothing leaves the subitem as an empty string, so
                                    ' every row keeps one subitem per column.
                                    If Not IsNothing(varTempValue) Then
                                        objItemSub.Text = varTempValue
                                    End If

                                Next i
                                'Reactivating record
                                If Len(strSaveSysRowID) > 0 Then
                                    ' If more than one row matches, the last match is the one
                                    ' selected.
                                    If rsTemp.Fields(1).Value = strSaveSysRowID Then
                                        intSelectedItem = objItem.Index
                                        objItem.Selected = True
                                    End If
                                End If
                                rsTemp.MoveNext()
                            Loop


                            'Loop thru arrSummingCols and print to end of grid
                            If blnSummingData Then

                                strActivity = "LOAD"

                                objItem = .Items.Add("")
                                ' The "SUMMINGCOL" tag marks the totals row apart from record
                                ' rows, whose Tag is the SysRowID.
                                objItem.Tag = "SUMMINGCOL"

                                For i = 0 To 29
                                    ' A column whose total is 0 is left blank on the totals row.
                                    If arrSummingCols(i) Then
                                        varTempValue = arrSummingCols(i)
                                        'Fault 4532 - Only display field on screen if listed on property screen
                                        k = FindPropRow(arrSearch(i, 0), arrFieldProp, -1)
                                        If k >= 0 Then
                                            If Len(arrFieldProp(k, 27)) > 0 Then
                                                varTempValue = Format$(varTempValue, arrFieldProp(k, 27))
                                            End If
                                        End If

                                        '20020719 fault 4180 percentage character in case code is '%' if 19 character exists
                                        If Len(arrSearch(i, 19)) > 0 Then
                                            If arrSearch(i, 19) = "PERCENT" Or InStr(arrSearch(i, 19), "%") > 0 Then
                                                varTempValue = varTempValue & "%"
                                            Else
                                                varTempValue = Format$(varTempValue, arrSearch(i, 19))
                                            End If
                                        End If

                                        'Fault 4067 - Summation lines
                                        Do While objItem.SubItems.Count <= i + 1
                                            objItem.SubItems.Add("")
                                        Loop
                                        objItem.SubItems(i + 1).Text = CStr(varTempValue)

                                    End If

                                Next i
                                strActivity = "NOACT"

                            End If

                            ' Clears the selections made during loading so that only
                            ' intSelectedItem stays selected. The set is non-empty here, so index
                            ' 0 always exists.
                            .SelectedItems.Clear()

                            .Items(intSelectedItem).Selected = True

                            .Items(intSelectedItem).EnsureVisible()

                            If IsSelected(grdReference, objItem, False) Then
                                Scatter(objItem, True)
                            End If

                            'BUG 7122 - This is what TO FIX IF user has selected Reference tab via the command button.
                            If Not (strActivity = "LOAD") And .Enabled And .Visible Then
                                .Focus()
                            End If

                            'Adjusts the ListView so the highlighted row is positioned as high in the window as possible
                            .TopItem = .Items(intSelectedItem)

                        End With

                    Else
                        'BUG 3563 - HOW TO REPEAT
                        'Do a search for a table which contains a reference with no data match.
                        'Creates problem when QBF done twice.  No retrieves.
                        If v_blnForceSearch Then
                            ' Without v_blnForceSearch, an empty result leaves the previous rows
                            ' in the grid.
                            grdReference.Items.Clear()
                        End If
                        blnSuccess = False

                    End If

                End If

            End If

        End If

        FillGrid = blnSuccess

    End Function

End Class
