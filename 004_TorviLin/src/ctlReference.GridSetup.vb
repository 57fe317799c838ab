' Sets up the reference grid's columns and the query pieces behind them, using the column
' definitions stored in RefGrid and RefColumn for the current TableNumber. SetupGrid reads one row
' per grid column and adds a matching list view column. It builds the shared strColumns, strFrom
' and strJoin text, and adds a join through Add2Joins for each linked column. It fills arrSort
' with one entry per column and arrSearch with one row per column. It raises ChangeMainGrid with
' the raw definitions before the loop and DefaultSearch with arrSearch after it, and returns False
' if a required query cannot be opened.
Partial Public Class ctlReference
	Inherits UserControl


	'---------------------------------------------------------------------------------------
	' Procedure : SetupGrid
	' Purpose   : Setup the columns in the grid
	'---------------------------------------------------------------------------------------
	Private Function SetupGrid() As Boolean
		' Each recordset is returned as a two-dimensional array indexed (row, field), so UBound on
		' dimension 1 gives the last row index; field positions follow the SELECT order, e.g. 5 is
		' CSize, 13 is ParentColName and 25 is Reference.
		Dim rsTabInfo As Object = Nothing
		Dim rsParentTabInfo As Object = Nothing
		Dim bShowCol As Boolean
		Dim iRecordCount As Integer, iLoop As Integer
		Dim rsParent As Object = Nothing
		Dim intLast As Integer
		Dim intAlign As HorizontalAlignment
		Dim intGridSize As Integer
		Dim intLoop2 As Integer
		Dim intLoop3 As Integer
		Dim iParentRecCount As Integer
		Dim iParentLoop As Integer
		Dim sTableDisp As String
		Dim sSQL As String
		Dim strTemp As String = ""
		Dim bOK As Boolean

		bOK = True
		' The first half covers the table's own columns; the second half adds display columns
		' pulled from linked tables, forcing CCombo to 'N' and Reference to 'Y'. Both halves drop
		' hidden columns, and ordering by Grid_Ref fixes the column order for the grid, arrSort
		' and arrSearch.
		sSQL = "SELECT RefGrid.Col_ID, RefGrid.SLabel, RefColumn.CName, RefColumn.CType, RefGrid.Sort, RefGrid.CSize, RefGrid.Link, RefColumn.CMask, RefGrid.Grid_Ref, " & _
		"RefGrid.SumField, RefColumn.CMaxChars, RefColumn.CMask_Char_Table, RefColumn.CUCase, '' As ParentColName, RefColumn.Encrypt, RefColumn.InclTime, " & _
		"RefGrid.SortSearch, RefColumn.CheckType, RefGrid.Display, RefColumn.SoundEx, RefColumn.SoundExFieldName, RefColumn.CustomFormat, " & _
		"RefColumn.SLabel AS ColSLabel, RefColumn.Description as ColToolTip, " & _
		"RefColumn.CCombo, RefColumn.Reference FROM RefGrid INNER JOIN RefColumn ON RefGrid.Tab_LinkID = RefColumn.Tab_LinkID AND RefGrid.Col_ID = RefColumn.Col_ID WHERE RefGrid.Tab_LinkID = " & TableNumber & " AND RefGrid.Link_Tab_LinkID = 0" & _
		" AND (RefColumn.HiddenField <> 'Y' OR RefColumn.HiddenField Is Null)"

		sSQL = sSQL & " UNION "

		sSQL = sSQL & "SELECT RefGrid.Col_ID, RefGrid.SLabel, RefColumn.CName, RefColumn.CType, RefGrid.Sort, RefGrid.CSize, RefGrid.Link, RefColumn.CMask, RefGrid.Grid_Ref, " & _
		"RefGrid.SumField, RefColumn.CMaxChars, RefColumn.CMask_Char_Table, RefColumn.CUCase, (Select A.CName FROM RefColumn A WHERE A.Tab_LinkID = RefGrid.Tab_LinkID AND A.Col_ID = RefGrid.Col_ID) As ParentColName, RefColumn.Encrypt, RefColumn.InclTime, " & _
		"RefGrid.SortSearch, RefColumn.CheckType, RefGrid.Display, RefColumn.SoundEx, RefColumn.SoundExFieldName, RefColumn.CustomFormat, " & _
		"RefColumn.SLabel as ColSLabel, RefColumn.Description as ColToolTip, "

		sSQL = sSQL & "'N' As CCombo, "
		sSQL = sSQL & "'Y' As Reference FROM RefGrid " & _
		"INNER JOIN RefColumn ON RefGrid.Link_Tab_LinkID = RefColumn.Tab_LinkID AND RefGrid.Link_Disp_Col_ID = RefColumn.Col_ID " & _
		"WHERE RefGrid.Tab_LinkID = " & TableNumber & " AND (RefColumn.HiddenField <> 'Y' OR RefColumn.HiddenField Is Null) "

		sSQL = sSQL & "ORDER BY Grid_Ref"

		If objRefCommonDB.OpenSQL(sSQL, rsTabInfo, Nothing, False) = False Then
			bOK = False
		Else
			RaiseEvent ChangeMainGrid(TableNumber, rsTabInfo)
			strColumns = ""
			strFrom = WF2(strTableName, intDBType)
			strJoin = ""
			iRecordCount = UBound(rsTabInfo, 1)
			' A zero-width "Sys Row ID" column goes first, so the defined columns start at list
			' view column 1 while arrSearch and arrSort stay zero-based.
			grdReference.Columns.Clear()
			grdReference.Columns.Add("Sys Row ID", 0)

			intLast = -1
			' Second bound 29 gives 30 slots per column; slots 24 to 28 are not filled below.
			ReDim arrSearch(iRecordCount, 29)

			For iLoop = 0 To iRecordCount
				sTableDisp = strTableName
				With grdReference

					' Width falls back to 67 pixels when CSize is zero or empty, and a Display
					' flag of "N" keeps the column but at zero width.
					intGridSize = 67
					If NC(rsTabInfo(iLoop, 5)) <> 0 Then
						intGridSize = Twips2Pixel(rsTabInfo(iLoop, 5))
					End If
					If CC(rsTabInfo(iLoop, 18)) = "N" Then
						intGridSize = 0
					End If

					intAlign = HorizontalAlignment.Left
					' N, S and A types are right-aligned; the test is a substring search in
					' "N|S|A".
					If InStr("N|S|A", rsTabInfo(iLoop, 3)) > 0 Then
						intAlign = HorizontalAlignment.Right
					End If
					.Columns.Add(rsTabInfo(iLoop, 1).ToString, intGridSize, intAlign)
					bShowCol = True

					intLast = intLast + 1
					' ReDim Preserve can only grow the last dimension, so arrSort is laid out
					' (field, column) and widens by one column for each definition row.
					If intLast > 0 Then
						ReDim Preserve arrSort(5, intLast)
					Else
						ReDim arrSort(5, intLast)
					End If
					If CC(rsTabInfo(iLoop, 6)) = "Y" Then
						' Row 'A' gives the parent-table column used for the join and row 'B'
						' gives the parent column shown in the grid; TempOrder keeps them in that
						' order.
						sSQL = "SELECT RefParent.Tablename, RefColumn.CName, RefColumn.CType, RefParent.DefWhereClause, 'A' As TempOrder " & _
						"FROM RefGrid, RefParent, RefColumn " & _
						"WHERE RefGrid.Link_Tab_LinkID = RefParent.Tab_LinkID AND " & _
						"RefGrid.Link_Tab_LinkID = RefColumn.Tab_LinkID AND RefGrid.Link_Col_ID = RefColumn.Col_ID AND RefGrid.Tab_LinkID = " & TableNumber & " AND " & _
						"RefGrid.Col_ID = " & rsTabInfo(iLoop, 0) & " AND " & _
						"RefGrid.Grid_Ref = " & rsTabInfo(iLoop, 8) & " " & _
						"UNION " & _
						"SELECT RefParent.Tablename, RefColumn.CName, RefColumn.CType, RefParent.DefWhereClause, 'B' As TempOrder " & _
						"FROM RefGrid, RefParent, RefColumn " & _
						"WHERE RefGrid.Link_Tab_LinkID = RefParent.Tab_LinkID AND " & _
						"RefGrid.Link_Tab_LinkID = RefColumn.Tab_LinkID AND " & _
						"RefGrid.Link_Disp_Col_ID = RefColumn.Col_ID AND RefGrid.Tab_LinkID = " & TableNumber & " AND " & _
						"RefGrid.Col_ID = " & rsTabInfo(iLoop, 0) & " AND " & _
						"RefGrid.Grid_Ref = " & rsTabInfo(iLoop, 8) & " " & _
						"ORDER BY TempOrder"
						If objRefCommonDB.OpenSQL(sSQL, rsParent, Nothing, False) = False Then
							bOK = False
							' Exit Function returns the function's default value, False, without
							' reaching the final Return.
							Exit Function
						End If

						If IsNothing(rsParent) = False Then
							' The join is only built when both rows came back (last index 1): the
							' own column is then dropped from the select and replaced by the
							' parent display column under the WF2-wrapped table name.
							If UBound(rsParent, 1) = 1 Then
								bShowCol = False
								strTemp = WF2(rsParent(1, 0), intDBType)
								Call Add2Joins(intDBType, WF2(strTableName, intDBType), WF2(rsTabInfo(iLoop, 13), intDBType), strTemp, WF2(rsParent(0, 1), intDBType), strFrom, strJoin, False, "", "")
								' The parent's default where clause is added once, with its table
								' name replaced by the wrapped form and " AND " appended; the
								' trailing " AND " is cut off after the loop.
								If Len(Trim(CC(rsParent(0, 3)))) > 0 And InStr(UCase(strJoin), UCase(CC(rsParent(0, 3)))) = 0 Then
									strJoin = (strJoin & Replace(CC(rsParent(0, 3)), CC(rsParent(1, 0)), strTemp)) & " AND "
								End If
								rsParent(1, 0) = strTemp
								strColumns = strColumns & rsParent(1, 0) & "." & rsParent(1, 1) & ", "
								arrSort(0, intLast) = rsParent(1, 0) & "." & rsParent(1, 1)
								sTableDisp = strTemp
							End If
						End If

						'Copied from Parent with NO add Parent Col Id reference

						sSQL = "SELECT RefAddLinks.Parent_Col_ID, RefParent.TableName, RefColumn.CName " & _
						"FROM RefAddLinks, RefParent, RefColumn " & _
						"WHERE RefAddLinks.Tab_LinkID = " & TableNumber & " AND RefAddLinks.Col_ID = " & rsTabInfo(iLoop, 0) & " AND " & _
						"RefAddLinks.LinkType = 'G' AND RefParent.Tab_LinkID = RefAddLinks.Link_Tab_LinkID AND " & _
						"RefColumn.Tab_LinkID = RefAddLinks.Link_Tab_LinkID AND RefColumn.Col_ID = RefAddLinks.Link_Col_ID " & _
						"ORDER BY RefAddLinks.Column_Ref"

						' A failure here does not set bOK; the additional 'G' links are simply
						' skipped.
						If objRefCommonDB.OpenSQL(sSQL, rsParentTabInfo, Nothing, False) = True Then

							If IsNothing(rsParentTabInfo) = False Then
								iParentRecCount = UBound(rsParentTabInfo, 1)
								For iParentLoop = 0 To iParentRecCount
									intLoop2 = UBound(arrFieldProp, 1)
									For intLoop3 = 0 To intLoop2
										' Each extra link is matched to arrFieldProp by comparing
										' field 10 with Parent_Col_ID; only the first match gets a
										' join.
										If arrFieldProp(intLoop3, 10) = rsParentTabInfo(iParentLoop, 0) Then
											Call Add2Joins(intDBType, WF2(strTableName, intDBType), WF2(arrFieldProp(intLoop3, 0), intDBType), strTemp, WF2(UCase(rsParentTabInfo(iParentLoop, 2)), intDBType), strFrom, strJoin, False, "", "")
											Exit For
										End If
									Next
								Next iParentLoop
							End If
						End If
					End If

					'Copy from CRMainScreen with Add'l

					If bShowCol = True Then
						strColumns = strColumns & strTableName & "." & rsTabInfo(iLoop, 2) & ", "
						arrSort(0, intLast) = strTableName & "." & rsTabInfo(iLoop, 2)
					End If

					' Sort codes other than A, D or N leave arrSort(1) unset for that column.
					Select Case UCase(rsTabInfo(iLoop, 4))
						Case "A" : arrSort(1, intLast) = "ASC"
						Case "D" : arrSort(1, intLast) = "DESC"
						Case "N" : arrSort(1, intLast) = "NONE"
					End Select

					arrSort(2, intLast) = rsTabInfo(iLoop, 1)
					arrSort(3, intLast) = rsTabInfo(iLoop, 0)
					arrSort(4, intLast) = rsTabInfo(iLoop, 8)
					' Anything other than an explicit "N" in SortSearch is stored as "Y", and
					' arrSearch slot 15 does the same.
					arrSort(5, intLast) = IIf(CC(rsTabInfo(iLoop, 16)) = "N", "N", "Y")

				End With

				arrSearch(iLoop, 0) = rsTabInfo(iLoop, 2)
				arrSearch(iLoop, 5) = rsTabInfo(iLoop, 3) 'CType
				arrSearch(iLoop, 1) = ""
				arrSearch(iLoop, 2) = ""
				arrSearch(iLoop, 3) = ""

				' A type of C or M is stored as "L" and every other type as "E"; this is a
				' substring test against "C,M".
				arrSearch(iLoop, 4) = IIf(InStr("C,M", rsTabInfo(iLoop, 3)) > 0, "L", "E")

				arrSearch(iLoop, 6) = IIf(CC(rsTabInfo(iLoop, 9)) = "Y", "Y", "N")
				arrSearch(iLoop, 7) = CC(rsTabInfo(iLoop, 7))
				arrSearch(iLoop, 8) = NC(rsTabInfo(iLoop, 10))
				arrSearch(iLoop, 9) = CC(rsTabInfo(iLoop, 11))
				arrSearch(iLoop, 10) = CC(rsTabInfo(iLoop, 12))

				' ColSLabel is used as the label, and ColToolTip is used only when the label is
				' blank or all spaces.
				arrSearch(iLoop, 11) = IIf(Len(Trim(CC(rsTabInfo(iLoop, 22)))) > 0, CC(rsTabInfo(iLoop, 22)), CC(rsTabInfo(iLoop, 23)))

				' This holds the owning table name, or the wrapped parent table name when a linked
				' display column took the column's place.
				arrSearch(iLoop, 12) = sTableDisp

				arrSearch(iLoop, 13) = CC(rsTabInfo(iLoop, 14))
				arrSearch(iLoop, 14) = CC(rsTabInfo(iLoop, 15))
				arrSearch(iLoop, 15) = IIf(CC(rsTabInfo(iLoop, 16)) = "N", "N", "Y")
				arrSearch(iLoop, 16) = IIf(CC(rsTabInfo(iLoop, 17)) = "Y", "Y", "N")
				arrSearch(iLoop, 17) = IIf(CC(rsTabInfo(iLoop, 19)) = "Y", "Y", "N")
				arrSearch(iLoop, 18) = CC((rsTabInfo(iLoop, 20)))
				arrSearch(iLoop, 19) = CC((rsTabInfo(iLoop, 21)))
				arrSearch(iLoop, 20) = "A"
				arrSearch(iLoop, 21) = rsTabInfo(iLoop, 0) ' Col_ID
				arrSearch(iLoop, 22) = rsTabInfo(iLoop, pGRIDTABADJUST)
				arrSearch(iLoop, 23) = rsTabInfo(iLoop, 25)
				arrSearch(iLoop, 29) = ""

			Next

			RaiseEvent DefaultSearch(TableNumber, arrSearch)

			' Removes the trailing ", " (2 characters) left by the loop, so "T.A, T.B, " becomes
			' "T.A, T.B"; the next line removes the final 5-character " AND ".
			If strColumns <> "" Then strColumns = Strings.Left(strColumns, Len(strColumns) - 2)
			If strJoin <> "" Then strJoin = Strings.Left(strJoin, Len(strJoin) - 5)

		End If

		Return bOK

	End Function

End Class
