' Builds the grid definition for the table identified by TableNumber by reading RefGrid and
' RefColumn and filling strColumns, strFrom, strJoin, arrSort and arrSearch. A single UNION query
' returns every visible grid column in Grid_Ref order. For each linked column it fetches the
' parent table and display column, joins that table through CommonRef.Add2Joins, and adds any
' extra RefAddLinks joins. Each row then produces one arrSort entry and one arrSearch row at the
' same index. Once all rows are done, the parent may adjust arrSearch, and the trailing separators
' are trimmed.
Partial Public Class clsReference


    Private Function SetupGrid() As Boolean

        Dim rstGridIDs As Object = Nothing
        Dim rstLink As Object = Nothing
        Dim blnStartLink As Boolean
        Dim intColloop As Integer
        Dim intCol As Integer
        Dim rstColProps As Object = Nothing
        Dim intColPropsUBound As Integer
        Dim intLinkCol As Integer
        Dim intLinkEnd As Integer
        Dim intLinkLoop As Integer
        Dim blnOK As Boolean
        Dim strSQL As String
        Dim strLinkTableAlias As String
        Dim strNewTable As String = ""

        blnOK = True

        ' The first half selects grid columns with no link (Link_Tab_LinkID = 0), taken from this
        ' table's own RefColumn rows. The second half selects linked columns, taking column
        ' details from the linked table's display column (Link_Disp_Col_ID). That half fills
        ' ParentColName with this table's own column name and forces CCombo 'N' and Reference 'Y'.
        ' Hidden fields are excluded from both halves.
        strSQL = "SELECT RefGrid.Col_ID, RefGrid.SLabel, RefColumn.CName, RefColumn.CType, " & _
            "RefGrid.Sort, RefGrid.CSize, RefGrid.Link, RefColumn.CMask, RefGrid.Grid_Ref, " & _
            "RefGrid.SumField, RefColumn.CMaxChars, RefColumn.CMask_Char_Table, " & _
            "RefColumn.CUCase, '' As ParentColName, RefColumn.Encrypt, RefColumn.InclTime, " & _
            "RefGrid.SortSearch, RefColumn.CheckType, RefGrid.Display, RefColumn.SoundEx, " & _
            "RefColumn.SoundExFieldName, RefColumn.CustomFormat, " & _
            "RefColumn.SLabel AS ColSLabel, RefColumn.Description as ColToolTip, RefColumn.CCombo, " & _
            "RefColumn.Reference " & _
            "FROM RefGrid, RefColumn " & _
            "WHERE RefGrid.Tab_LinkID = " & CStr(TableNumber) & " AND " & _
            "RefGrid.Col_ID = RefColumn.Col_ID AND " & _
            "RefGrid.Tab_LinkID = RefColumn.Tab_LinkID AND " & _
            "RefGrid.Link_Tab_LinkID = 0 AND " & _
            "(RefColumn.HiddenField <> 'Y' OR RefColumn.HiddenField Is Null)"

        strSQL = strSQL & "UNION "

        strSQL = strSQL & "SELECT RefGrid.Col_ID, RefGrid.SLabel, RefColumn.CName, RefColumn.CType, " & _
            "RefGrid.Sort, RefGrid.CSize, RefGrid.Link, RefColumn.CMask, RefGrid.Grid_Ref, " & _
            "RefGrid.SumField, RefColumn.CMaxChars, RefColumn.CMask_Char_Table, " & _
            "RefColumn.CUCase, " & _
            "(Select A.CName FROM RefColumn A " & _
            "WHERE A.Tab_LinkID = RefGrid.Tab_LinkID AND A.Col_ID = RefGrid.Col_ID) As ParentColName, " & _
            "RefColumn.Encrypt, RefColumn.InclTime, RefGrid.SortSearch, RefColumn.CheckType, " & _
            "RefGrid.Display, RefColumn.SoundEx, RefColumn.SoundExFieldName, RefColumn.CustomFormat, " & _
            "RefColumn.SLabel as ColSLabel, RefColumn.Description as ColToolTip, " & _
            "'N' As CCombo, 'Y' As Reference " & _
            "FROM RefGrid, RefColumn " & _
            "WHERE RefGrid.Tab_LinkID = " & CStr(TableNumber) & " AND " & _
            "RefGrid.Link_Disp_Col_ID = RefColumn.Col_ID AND " & _
            "RefGrid.Link_Tab_LinkID = RefColumn.Tab_LinkID AND " & _
            "(RefColumn.HiddenField <> 'Y' OR RefColumn.HiddenField Is Null)"

        ' Ordering by Grid_Ref keeps the union rows in grid order, which arrSort and arrSearch
        ' then follow row for row.
        strSQL = strSQL & "ORDER BY Grid_Ref"

        'Open the recordset
        If Not objRefCommonDB.OpenSQL(strSQL, rstGridIDs, , False) Then
            blnOK = False
        Else

            strColumns = ""
            strFrom = WF2(strTableName, intDBType)
            strJoin = ""
            ' When the query returns no rows the upper bound is -1, so the loop body never runs
            ' and arrSearch has no rows.
            intColPropsUBound = If(IsNothing(rstGridIDs), -1, UBound(rstGridIDs))
            ' Starts at -1 and is incremented once per row, so it stays equal to intCol.
            intLinkCol = -1
            ReDim arrSearch(intColPropsUBound, 29)

            For intCol = 0 To intColPropsUBound

                strLinkTableAlias = strTableName
                blnStartLink = True
                intLinkCol = intLinkCol + 1

                ' ReDim Preserve can only grow the last dimension, which is why arrSort is shaped
                ' (property, column). The first pass uses a plain ReDim to drop any earlier
                ' contents.
                If intLinkCol > 0 Then
                    ReDim Preserve arrSort(5, intLinkCol)
                Else
                    ReDim arrSort(5, intLinkCol)
                End If

                ' Index 6 is RefGrid.Link. Only linked columns look up a parent table here.
                If CC(rstGridIDs(intCol, 6)) = "Y" Then
                    ' Row 'A' holds the linked table's link column (Link_Col_ID), and row 'B'
                    ' holds its display column (Link_Disp_Col_ID). Both rows carry the parent
                    ' table name and DefWhereClause, and ORDER BY TempOrder puts them at indexes 0
                    ' and 1.
                    strSQL = "SELECT RefParent.Tablename, RefColumn.CName, RefColumn.CType, " & _
                        "RefParent.DefWhereClause, 'A' As TempOrder " & _
                        "FROM RefGrid, RefParent, RefColumn " & _
                        "WHERE RefGrid.Link_Tab_LinkID = RefParent.Tab_LinkID AND " & _
                        "RefGrid.Link_Tab_LinkID = RefColumn.Tab_LinkID AND " & _
                        "RefGrid.Link_Col_ID = RefColumn.Col_ID AND " & _
                        "RefGrid.Tab_LinkID = " & CStr(TableNumber) & " AND " & _
                        "RefGrid.Col_ID = " & rstGridIDs(intCol, 0) & " AND " & _
                        "RefGrid.Grid_Ref = " & rstGridIDs(intCol, 8) & " " & _
                        "UNION " & _
                        "SELECT RefParent.Tablename, RefColumn.CName, RefColumn.CType, " & _
                        "RefParent.DefWhereClause, 'B' As TempOrder " & _
                        "FROM RefGrid, RefParent, RefColumn " & _
                        "WHERE RefGrid.Link_Tab_LinkID = RefParent.Tab_LinkID AND " & _
                        "RefGrid.Link_Tab_LinkID = RefColumn.Tab_LinkID AND " & _
                        "RefGrid.Link_Disp_Col_ID = RefColumn.Col_ID AND " & _
                        "RefGrid.Tab_LinkID = " & TableNumber & " AND " & _
                        "RefGrid.Col_ID = " & rstGridIDs(intCol, 0) & " AND " & _
                        "RefGrid.Grid_Ref = " & rstGridIDs(intCol, 8) & " " & _
                        "ORDER BY TempOrder"

                    'Open the recordset
                    If Not objRefCommonDB.OpenSQL(strSQL, rstLink, , False) Then
                        ' A failure here ends the method at once, leaving strColumns, strFrom and
                        ' strJoin as built so far.
                        blnOK = False
                        Return blnOK
                    End If

                    If Not IsNothing(rstLink) Then
                        ' Only an exact two-row result (upper bound 1) is used. Any other count
                        ' leaves blnStartLink True, so the column is read from the base table
                        ' instead.
                        If UBound(rstLink) = 1 Then

                            'Is it an alias table
                            blnStartLink = False

                            strNewTable = WF2(rstLink(1, 0), intDBType)
                            ' Links the base table's ParentColName (index 13) to row A's column
                            ' name in the parent table, handing strFrom and strJoin over by
                            ' reference.
                            CommonRef.Add2Joins(intDBType, WF2(strTableName, intDBType), _
                                                WF2(rstGridIDs(intCol, 13), intDBType), strNewTable, _
                                                WF2(rstLink(0, 1), intDBType), strFrom, strJoin, False, "", "")

                            ' Row A's DefWhereClause is appended at most once: it is skipped if
                            ' strJoin already contains it, compared case-insensitively.
                            ' Occurrences of the raw parent table name are replaced by
                            ' strNewTable, and the trailing " AND " is trimmed at the end.
                            If Len(Trim$(CC(rstLink(0, 3)))) > 0 And InStr(UCase$(strJoin), UCase$(CC(rstLink(0, 3)))) = 0 Then
                                strJoin = strJoin & Replace(CC(rstLink(0, 3)), CC(rstLink(1, 0)), strNewTable, 1, -1) & " AND "
                            End If

                            ' Overwrites the raw table name with strNewTable so the column list
                            ' and sort key below use the same table text as the join.
                            rstLink(1, 0) = strNewTable

                            'Add columns
                            strColumns = strColumns & rstLink(1, 0) & "."
                            strColumns = strColumns & rstLink(1, 1) & ", "

                            arrSort(0, intLinkCol) = rstLink(1, 0) & "." & rstLink(1, 1)

                            strLinkTableAlias = strNewTable

                        End If
                    End If
                    'Then join back through the table list.
                    strSQL = "SELECT RefAddLinks.Parent_Col_ID, RefParent.TableName, RefColumn.CName " & _
                        "FROM RefAddLinks, RefParent, RefColumn " & _
                        "WHERE RefAddLinks.Tab_LinkID = " & CStr(TableNumber) & " AND " & _
                        "RefAddLinks.Col_ID = " & rstGridIDs(intCol, 0) & " AND " & _
                        "RefAddLinks.LinkType = 'G' AND " & _
                        "RefParent.Tab_LinkID = RefAddLinks.Link_Tab_LinkID AND " & _
                        "RefColumn.Tab_LinkID = RefAddLinks.Link_Tab_LinkID AND " & _
                        "RefColumn.Col_ID = RefAddLinks.Link_Col_ID " & _
                        "ORDER BY RefAddLinks.Column_Ref"

                    'Open the recordset
                    If objRefCommonDB.OpenSQL(strSQL, rstColProps, , False) Then
                        If Not IsNothing(rstColProps) Then
                            intLinkEnd = UBound(rstColProps)

                            For intLinkLoop = 0 To intLinkEnd
                                ' Each extra link is matched to the first arrFieldProp row whose
                                ' index 10 equals its Parent_Col_ID. That row's index 0 becomes
                                ' the base-side column, and the linked column name is uppercased
                                ' before joining to strNewTable.
                                intColPropsUBound = UBound(arrFieldProp)
                                For intColLoop = 0 To intColPropsUBound
                                    If arrFieldProp(intColLoop, 10) = rstColProps(intLinkLoop, 0) Then
                                        CommonRef.Add2Joins(intDBType, WF2(strTableName, intDBType), WF2(arrFieldProp(intColLoop, 0), intDBType), strNewTable, WF2(UCase(rstColProps(intLinkLoop, 2)), intDBType), strFrom, strJoin, False, "", "")
                                        Exit For
                                    End If
                                Next
                            Next
                        End If
                    End If

                End If

                ' Reached for unlinked columns and for linked ones whose lookup did not yield two
                ' rows. The column is then taken from strTableName with its own CName.
                If blnStartLink Then
                    'start the link
                    strColumns = strColumns & strTableName & "."
                    strColumns = strColumns & rstGridIDs(intCol, 2) & ", "

                    arrSort(0, intLinkCol) = strTableName & "." & rstGridIDs(intCol, 2)
                End If

                ' Only the codes A, D and N set a direction. Any other value leaves arrSort(1)
                ' unset for this column.
                Select Case UCase(rstGridIDs(intCol, 4))
                    Case "A" : arrSort(1, intLinkCol) = "ASC"
                    Case "D" : arrSort(1, intLinkCol) = "DESC"
                    Case "N" : arrSort(1, intLinkCol) = "NONE"
                End Select

                arrSort(2, intLinkCol) = rstGridIDs(intCol, 1)
                arrSort(3, intLinkCol) = rstGridIDs(intCol, 0)
                arrSort(4, intLinkCol) = rstGridIDs(intCol, 8)
                ' Any SortSearch value other than "N" counts as "Y". arrSearch(, 15) applies the
                ' same rule.
                arrSort(5, intLinkCol) = IIf(CC(rstGridIDs(intCol, 16)) = "N", "N", "Y")

                arrSearch(intCol, 0) = rstGridIDs(intCol, 2)
                arrSearch(intCol, 5) = rstGridIDs(intCol, 3)
                arrSearch(intCol, 1) = ""
                arrSearch(intCol, 2) = ""
                arrSearch(intCol, 3) = ""
                ' CTypes found in the text "C,M" get "L", and all others get "E". For example, "M"
                ' gives "L" and "N" gives "E".
                arrSearch(intCol, 4) = IIf(InStr("C,M", rstGridIDs(intCol, 3)) > 0, "L", "E")
                arrSearch(intCol, 6) = IIf(CC(rstGridIDs(intCol, 9)) = "Y", "Y", "N")
                arrSearch(intCol, 7) = CC(rstGridIDs(intCol, 7))
                arrSearch(intCol, 8) = NC(rstGridIDs(intCol, 10))
                arrSearch(intCol, 9) = CC(rstGridIDs(intCol, 11))
                arrSearch(intCol, 10) = CC(rstGridIDs(intCol, 12))
                ' Uses the column's own label (ColSLabel) when it is non-blank, otherwise falls
                ' back to its description (ColToolTip).
                arrSearch(intCol, 11) = IIf(Len(Trim$(CC(rstGridIDs(intCol, 22)))) > 0, CC(rstGridIDs(intCol, 22)), CC(rstGridIDs(intCol, 23)))
                ' Holds the table text the column was read from: strTableName, or the joined
                ' parent table when the link succeeded.
                arrSearch(intCol, 12) = strLinkTableAlias
                arrSearch(intCol, 13) = CC(rstGridIDs(intCol, 14))
                arrSearch(intCol, 14) = CC(rstGridIDs(intCol, 15))
                arrSearch(intCol, 15) = IIf(CC(rstGridIDs(intCol, 16)) = "N", "N", "Y")
                arrSearch(intCol, 16) = IIf(CC(rstGridIDs(intCol, 17)) = "Y", "Y", "N")
                arrSearch(intCol, 17) = IIf(CC(rstGridIDs(intCol, 19)) = "Y", "Y", "N")
                arrSearch(intCol, 18) = CC(rstGridIDs(intCol, 20))
                arrSearch(intCol, 19) = CC(rstGridIDs(intCol, 21))
                arrSearch(intCol, 20) = "A"
                arrSearch(intCol, 21) = rstGridIDs(intCol, 0)
                arrSearch(intCol, 22) = rstGridIDs(intCol, 24)
                arrSearch(intCol, 23) = rstGridIDs(intCol, 25)
            Next intCol

            ' The parent receives the finished arrSearch, after every row has been filled.
            If Not IsNothing(objParent) Then objParent.WrapDefaultSearch(TableNumber, arrSearch)

            ' Removes the trailing ", " left by the last column appended, and the next line
            ' removes the trailing " AND " (five characters) left in strJoin.
            If strColumns <> "" Then strColumns = Left$(strColumns, Len(strColumns) - 2)
            If strJoin <> "" Then strJoin = Left$(strJoin, Len(strJoin) - 5)

        End If

        ' Returns False only if the grid query failed. Otherwise it returns True even when no rows
        ' were found.
        Return blnOK

    End Function

End Class
