' Refreshes the user-defined grids that belong to the record selected in grdReference, filling
' each one either from a lookup list or from a SQL query keyed on that record. Index i in
' arrMasterGrids and arrGridProp describes the same grid, and screen fields in arrFieldProp can
' narrow the query. Each refresh rebuilds a grid's rows from scratch, copies a non-null column 0
' into the row's Tag, and reselects the old row index when it still exists. Column 13 of
' arrMasterGrids is a loaded flag that lets tab-driven calls skip grids already filled.
Imports CommonDBFunctions

Partial Public Class ctlReference
	Inherits UserControl

	''' <summary>
	''' intGrid2Refresh picks one grid by index, or -1 for all of them. A grid is also refreshed
	''' when its tab number (arrMasterGrids column 11, one-based) equals v_intTab+1, it is not yet
	''' flagged as loaded, and its container tab (column 12) equals v_intContainerTab+1 or is 0.
	''' Nothing happens while a record is being added, when no master grids exist, or when no
	''' reference row is selected.
	''' </summary>
	Private Sub ScatterUDFGrid(ByVal intGrid2Refresh As Integer, Optional ByVal v_strSQLWhere As String = "", Optional ByVal v_intTab As Integer = -1, Optional ByVal v_intContainerTab As Integer = 0)
		Dim rsData As Object = Nothing
		Dim rsLink As Object = Nothing
		Dim arrData As Object = Nothing
		Dim i As Integer
		Dim j As Integer
		Dim intGrids As Integer
		Dim intRows As Integer
		Dim intCols As Integer
		Dim lvwItem As ListViewItem = Nothing
		Dim strData As Object
		Dim arrLook As Object
		Dim intRow As Integer
		Dim grd As DataGridView
		Dim grdRow As DataGridViewRow = Nothing
		Dim strTableColumnNames As String
		Dim strTableColumnTypes As String
		Dim strSort As String
		Dim strFKTitle As String
		Dim strFKTable As String
		Dim strCriteria As String
		Dim strField As String
		Dim strSQL As String
		Dim lngReturnAssignedValue As String
		Dim lngPrevRow As Integer
		Dim intContainerTab2Check As Integer
		Dim intContainerTab As Integer
		Dim tp As TabPage
		Dim tc As TabControl
		Dim sColumn As Object

		If strActivity = "ADD" Then Exit Sub

		If Not IsNothing(arrMasterGrids) Then

			If IsSelected(grdReference, lvwItem, False) Then

				' UBound of the first dimension is the last grid index, so one configured grid
				' gives 0 and the loop runs once.
				intGrids = UBound(arrMasterGrids, 1)

				For i = 0 To intGrids

					'' Get the handle to the grid to refresh
					grd = arrGridProp(i, 13)

					''  Determine which Tab is currently selected
					If arrGridProp(i, 19) = "T" Then
						' Grids with column 19 = "T" sit on a TabPage inside a TabControl. That
						' TabControl's selected page replaces v_intContainerTab, and the replaced
						' value stays in effect for every later grid in this loop.
						tp = grd.Parent
						tc = tp.Parent
						v_intContainerTab = tc.SelectedIndex
					End If

					' Example: with intGrid2Refresh = 5, v_intTab = 1 and v_intContainerTab = 0, a
					' grid whose column 11 is 2, column 12 is 0 and column 13 is False passes the
					' tab test. Grid 5 passes by index even if it is already loaded.
					If intGrid2Refresh = -1 Or intGrid2Refresh = i _
					Or (((v_intTab + 1) = arrMasterGrids(i, 11)) And Not arrMasterGrids(i, 13) And _
					(arrMasterGrids(i, 12) = (v_intContainerTab + 1) Or arrMasterGrids(i, 12) = 0)) Then
						''  If this tab is being destroyed or it is not seen ignore it

						arrMasterGrids(i, 13) = True

						' See if this is a true LookUP field
						If arrMasterGrids(i, 14) = "Y" Then

							' arrLook is reset first so that a result from an earlier grid is not
							' reused. If it is not Nothing after ValidCol, it is read as a
							' rows-by-columns array.
							arrLook = Nothing
							ValidCol(arrGridProp(i, 4), 15, False, 0, arrLook, False)
							With grd
								lngPrevRow = 0
								' Only the row index is kept, because Rows.Clear below discards
								' the old row objects.
								If IsSelectedData(grd, grdRow) Then lngPrevRow = grdRow.Index

								''  We need to clear the old data in the grid
								.Rows.Clear()

								If Not IsNothing(arrLook) Then
									intRows = UBound(arrLook, 1)
									intCols = UBound(arrLook, 2)

									For intRow = 0 To intRows
										grdRow = New DataGridViewRow
										grdRow.Height = Math.Max(Utility.Twips2Pixel(255), grd.Font.Height + 5) ' tall enough for Mono to draw the text
										grdRow.CreateCells(grd)
										grdRow.DefaultCellStyle.BackColor = SystemColors.Window

										For j = 0 To intCols
											If Not IsDBNull(arrLook(intRow, j)) Then

												If j = 0 Then
													grdRow.Cells(j).Value = arrLook(intRow, j)
													' Column 0 also becomes the row's Tag; a DBNull
													' there leaves the Tag unset and puts an empty
													' string in the cell.
													grdRow.Tag = arrLook(intRow, j)
												Else
													grdRow.Cells(j).Value = arrLook(intRow, j)
												End If
											Else
												grdRow.Cells(j).Value = ""
											End If
										Next j

										grd.Rows.Add(grdRow)
									Next intRow
								Else
									' With no lookup data the loaded flag is cleared again, so the
									' next tab-driven call retries this grid instead of skipping
									' it.
									arrMasterGrids(i, 13) = False
								End If

								' A previous index of 0 takes the Else path, which selects row 0
								' anyway. Example: if row 3 was selected and there are now 5 rows,
								' row 3 is reselected; with only 3 rows the selection falls back
								' to row 0.
								If lngPrevRow > 0 And .Rows.Count > lngPrevRow Then
									.Rows(lngPrevRow).Selected = True
									.FirstDisplayedScrollingRowIndex = lngPrevRow
								Else
									If .Rows.Count > 0 Then
										.Rows(0).Selected = True
										.FirstDisplayedScrollingRowIndex = 0
									End If
								End If
							End With
						Else
							'' Determine which table columns we want to display in the grid.
							'' Search for matching values from ReferenceGrid table...

							strTableColumnTypes = arrMasterGrids(i, 3)
							' The values are used as follows: column 4 goes into the ORDER BY,
							' column 5 is the select list after SysRowID, column 3 is an extra
							' WHERE condition, columns 1 and 7 form the key column, column 2 is
							' the FROM table, column 6 holds the grid's column names in its first
							' dimension, and column 9 holds the per-column format rows.
							strTableColumnNames = arrMasterGrids(i, 4)
							strSort = arrMasterGrids(i, 5)
							strFKTitle = arrMasterGrids(i, 1)
							strFKTable = arrMasterGrids(i, 2)
							strField = arrMasterGrids(i, 7)
							sColumn = arrMasterGrids(i, 6)
							arrData = arrMasterGrids(i, 9)

							intRows = UBound(sColumn, 1)

							strCriteria = ""

							''  Do we assign this value to a column in our screen
							intContainerTab2Check = UBound(arrFieldProp, 1)

							' A screen field is used when its column 16 is "N", it has a control
							' in column 44, and its name in column 0 matches a grid column in
							' sColumn. The first match adds "strTableName.column = literal AND ",
							' where CommonSearch.SQLFieldType builds the literal; a term that is
							' already present is not added again.
							For intContainerTab = 0 To intContainerTab2Check

								If arrFieldProp(intContainerTab, 16) = "N" _
								AndAlso Not IsNothing(arrFieldProp(intContainerTab, 44)) Then
									' The type code decides which control property supplies the
									' value. Text is used for "M", and for "C" unless column 9 is
									' "Y". Value is used for "C" with column 9 = "Y" and for "N",
									' "S", "A" and "D". Checked is used for "B", which also passes
									' column 28. Any other code adds no term.
									Select Case arrFieldProp(intContainerTab, 1)
										Case "M"
											For intRow = 0 To intRows
												If arrFieldProp(intContainerTab, 0) = sColumn(intRow, 0) Then
													lngReturnAssignedValue = strTableName & "." & sColumn(intRow, 0) & " = " & CommonSearch.SQLFieldType(arrFieldProp(intContainerTab, 44).Text, arrFieldProp(intContainerTab, 1), arrFieldProp(intContainerTab, 12), arrFieldProp(intContainerTab, 26), intDBType, Nothing, "N", "") & " AND "
													If InStr(strCriteria, lngReturnAssignedValue, CompareMethod.Binary) = 0 Then strCriteria = strCriteria & lngReturnAssignedValue
													Exit For
												End If
											Next intRow
										Case "C"
											If arrFieldProp(intContainerTab, 9) = "Y" Then
												For intRow = 0 To intRows
													If arrFieldProp(intContainerTab, 0) = sColumn(intRow, 0) Then
														lngReturnAssignedValue = strTableName & "." & sColumn(intRow, 0) & " = " & CommonSearch.SQLFieldType(arrFieldProp(intContainerTab, 44).Value, arrFieldProp(intContainerTab, 1), arrFieldProp(intContainerTab, 12), arrFieldProp(intContainerTab, 26), intDBType, Nothing, "N", "") & " AND "
														If InStr(strCriteria, lngReturnAssignedValue, CompareMethod.Binary) = 0 Then strCriteria = strCriteria & lngReturnAssignedValue
														Exit For
													End If
												Next intRow
											Else
												For intRow = 0 To intRows
													If arrFieldProp(intContainerTab, 0) = sColumn(intRow, 0) Then
														lngReturnAssignedValue = strTableName & "." & sColumn(intRow, 0) & " = " & CommonSearch.SQLFieldType(arrFieldProp(intContainerTab, 44).Text, arrFieldProp(intContainerTab, 1), arrFieldProp(intContainerTab, 12), arrFieldProp(intContainerTab, 26), intDBType, Nothing, "N", "") & " AND "
														If InStr(strCriteria, lngReturnAssignedValue, CompareMethod.Binary) = 0 Then strCriteria = strCriteria & lngReturnAssignedValue
														Exit For
													End If
												Next intRow
											End If
										Case "N", "S", "A"
											If arrFieldProp(intContainerTab, 9) = "Y" Then
												For intRow = 0 To intRows
													If arrFieldProp(intContainerTab, 0) = sColumn(intRow, 0) Then
														lngReturnAssignedValue = strTableName & "." & sColumn(intRow, 0) & " = " & CommonSearch.SQLFieldType(arrFieldProp(intContainerTab, 44).Value, arrFieldProp(intContainerTab, 1), arrFieldProp(intContainerTab, 12), arrFieldProp(intContainerTab, 26), intDBType, Nothing, "N", "") & " AND "
														If InStr(strCriteria, lngReturnAssignedValue, CompareMethod.Binary) = 0 Then strCriteria = strCriteria & lngReturnAssignedValue
														Exit For
													End If
												Next intRow
											Else
												For intRow = 0 To intRows
													If arrFieldProp(intContainerTab, 0) = sColumn(intRow, 0) Then
														lngReturnAssignedValue = strTableName & "." & sColumn(intRow, 0) & " = " & CommonSearch.SQLFieldType(arrFieldProp(intContainerTab, 44).Value, arrFieldProp(intContainerTab, 1), arrFieldProp(intContainerTab, 12), arrFieldProp(intContainerTab, 26), intDBType, Nothing, "N", "") & " AND "
														If InStr(strCriteria, lngReturnAssignedValue, CompareMethod.Binary) = 0 Then strCriteria = strCriteria & lngReturnAssignedValue
														Exit For
													End If
												Next intRow
											End If
										Case "D"
											For intRow = 0 To intRows
												If arrFieldProp(intContainerTab, 0) = sColumn(intRow, 0) Then
													lngReturnAssignedValue = strTableName & "." & sColumn(intRow, 0) & " = " & CommonSearch.SQLFieldType(arrFieldProp(intContainerTab, 44).Value, arrFieldProp(intContainerTab, 1), arrFieldProp(intContainerTab, 12), arrFieldProp(intContainerTab, 26), intDBType, Nothing, "N", "") & " AND "
													If InStr(strCriteria, lngReturnAssignedValue, CompareMethod.Binary) = 0 Then strCriteria = strCriteria & lngReturnAssignedValue
													Exit For
												End If
											Next intRow
										Case "B"
											For intRow = 0 To intRows
												If arrFieldProp(intContainerTab, 0) = sColumn(intRow, 0) Then
													lngReturnAssignedValue = strTableName & "." & sColumn(intRow, 0) & " = " & CommonSearch.SQLFieldType(arrFieldProp(intContainerTab, 44).Checked, arrFieldProp(intContainerTab, 1), arrFieldProp(intContainerTab, 12), arrFieldProp(intContainerTab, 26), intDBType, Nothing, arrFieldProp(intContainerTab, 28), "") & " AND "
													If InStr(strCriteria, lngReturnAssignedValue, CompareMethod.Binary) = 0 Then strCriteria = strCriteria & lngReturnAssignedValue
													Exit For
												End If
											Next intRow
									End Select
								End If
							Next intContainerTab
							' Every key term above ends in " AND " (5 characters), and this strips
							' the last one when any screen field matched a grid column.
							If Len(strCriteria) > 0 Then strCriteria = Strings.Left(strCriteria, Len(strCriteria) - 5)

							' For intDBType 0 or 2 only the key table appears in FROM; for other
							' types strTableName is listed as well. The WHERE clause below names
							' strTableName in every case.
							If intDBType = 0 Or intDBType = 2 Then
								strSQL = "SELECT " & strFKTitle & "." & strField & " AS SysRowID, " & strSort & " FROM " & strFKTable
							Else
								strSQL = "SELECT " & strFKTitle & "." & strField & " AS SysRowID, " & strSort & " FROM " & _
								strFKTable & ", " & strTableName
							End If
							' Every query is limited to rows linked to the selected reference
							' item. The item's Tag, formatted for the database type by
							' SQLSysRowIDType, is compared with the converted SysRowID column of
							' strTableName. Column 3's condition, the screen criteria and the
							' caller's v_strSQLWhere follow, joined by AND.
							strSQL = strSQL & " WHERE " & CommonRef.ConvertSysRowID(strTableName, strSysRowID) & " = " & _
							CommonRef.SQLSysRowIDType(intDBType, lvwItem.Tag, strSysRowIDType, "") & IIf(Len(strTableColumnTypes) > 0, " AND " & strTableColumnTypes, "") & IIf(Len(strCriteria) > 0, " AND " & strCriteria, "")

							If Len(v_strSQLWhere) > 0 Then
								strSQL = strSQL & " AND " & v_strSQLWhere
							End If

							If strTableColumnNames <> "" Then strSQL = strSQL & " ORDER BY " & strTableColumnNames

							' A failed query leaves the sub at once. Later grids in the loop are
							' not refreshed, and this grid keeps its old rows with its loaded flag
							' set to True.
							If Not objSWCommonDB.OpenSQL(strSQL, rsData, rsLink, False) Then
								Exit Sub
							End If

							'*************************************************
							'* Fill Grid
							'*************************************************

							ValidCol(arrGridProp(i, 4), 15, False, 0, rsData, False)

							With grd
								lngPrevRow = 0
								If IsSelectedData(grd, grdRow) Then lngPrevRow = grdRow.Index

								''  We need to clear the old data in the grid
								.Rows.Clear()

								' Column 0 of rsData is the SysRowID alias, so each later column j
								' is described by row j-1 of arrData.
								If Not IsNothing(rsData) Then
									intRows = UBound(rsData, 1)
									intCols = UBound(rsData, 2)

									For intRow = 0 To intRows
										grdRow = New DataGridViewRow
										grdRow.Height = Math.Max(Utility.Twips2Pixel(255), grd.Font.Height + 5) ' tall enough for Mono to draw the text
										grdRow.CreateCells(grd)
										grdRow.DefaultCellStyle.BackColor = SystemColors.Window

										For j = 0 To intCols
											If Not IsDBNull(rsData(intRow, j)) Then

												If j = 0 Then
													grdRow.Cells(j).Value = rsData(intRow, j)
													grdRow.Tag = rsData(intRow, j)
												Else
													' An empty date gives an empty cell; when column 1
													' is "Y", the medium time is added after the short
													' date.
													If arrData(j - 1, 0) = "D" Then
														strData = ""
														If Not Utility.IsEmptyDate(rsData(intRow, j)) Then
															If arrData(j - 1, 1) = "Y" Then
																strData = Format$(rsData(intRow, j), "Short Date") & " " & Format$(rsData(intRow, j), "Medium Time")
															Else
																strData = Format$(rsData(intRow, j), "Short Date")
															End If
														End If
														' FillingOfGrid is raised with the table number, the
														' grid's column-4 setting, column 7 of the format
														' row, the row and the text, just before that text
														' is written to the cell.
														RaiseEvent FillingOfGrid(TableNumber, arrGridProp(i, 4), arrData(j - 1, 7), grdRow, strData)
														grdRow.Cells(j).Value = strData
													ElseIf InStr("NAS", arrData(j - 1, 0)) > 0 Then

														strData = rsData(intRow, j)
														' Numeric types are formatted with column 4. Column
														' 5 then either appends "%" (when it is "PERCENT" or
														' contains "%") or applies a second format. Example:
														' 12.5 with column 4 = "0.00" and column 5 =
														' "PERCENT" gives "12.50%".
														If Len(arrData(j - 1, 4)) > 0 Then strData = Format(strData, arrData(j - 1, 4))

														If Len(arrData(j - 1, 5)) > 0 Then
															If arrData(j - 1, 5) = "PERCENT" Or InStr(arrData(j - 1, 5), "%") > 0 Then
																strData = strData & "%"
															Else
																strData = Format(strData, arrData(j - 1, 5))
															End If
														End If

														RaiseEvent FillingOfGrid(TableNumber, arrGridProp(i, 4), arrData(j - 1, 7), grdRow, strData)
														grdRow.Cells(j).Value = strData
													Else
														If arrData(j - 1, 0) = "B" Then
															strData = ""
															' A numeric value shows "No" for 0 and "Yes" for
															' anything else; a text value shows "Yes" only for
															' "Y".
															If IsNumeric(rsData(intRow, j)) Then
																strData = IIf(rsData(intRow, j) = 0, "No", "Yes")
															Else
																strData = IIf(rsData(intRow, j) = "Y", "Yes", "No")
															End If
															RaiseEvent FillingOfGrid(TableNumber, arrGridProp(i, 4), arrData(j - 1, 7), grdRow, strData)
															grdRow.Cells(j).Value = strData

														Else
															strData = rsData(intRow, j)
															RaiseEvent FillingOfGrid(TableNumber, arrGridProp(i, 4), arrData(j - 1, 7), grdRow, strData)
															grdRow.Cells(j).Value = strData
														End If
													End If
												End If
											Else
												grdRow.Cells(j).Value = ""
											End If
										Next j

										grd.Rows.Add(grdRow)
									Next intRow
								End If

								grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect

								' The highlight is ActiveCaption only when column 22 is "Y",
								' column 0 is not "Y" and the control is not view-only; otherwise
								' the plainer Control colour is used.
								If arrGridProp(i, 22) = "Y" AndAlso arrGridProp(i, 0) <> "Y" AndAlso Not ViewOnly Then
									grd.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
									grd.DefaultCellStyle.SelectionBackColor = SystemColors.ActiveCaption
								Else
									grd.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
									grd.DefaultCellStyle.SelectionBackColor = SystemColors.Control
								End If

								' Every row goes back to the window colour and the selection is
								' cleared, so after the single reselection below only one row
								' carries a highlight colour.
								For Each grdRow In grd.Rows
									grdRow.DefaultCellStyle.BackColor = SystemColors.Window
								Next grdRow

								.ClearSelection()

								If lngPrevRow > 0 And .Rows.Count > lngPrevRow Then
									.Rows(lngPrevRow).Selected = True
									If arrGridProp(i, 22) = "Y" AndAlso arrGridProp(i, 0) <> "Y" AndAlso Not ViewOnly Then
										' The reselected row's own back colour is set to match the
										' selection background chosen above.
										.Rows(lngPrevRow).DefaultCellStyle.BackColor = SystemColors.ActiveCaption
									Else
										.Rows(lngPrevRow).DefaultCellStyle.BackColor = SystemColors.Control
										.Rows(lngPrevRow).DefaultCellStyle.ForeColor = SystemColors.ControlText
									End If
									.FirstDisplayedScrollingRowIndex = lngPrevRow
								Else
									If .Rows.Count > 0 Then
										.Rows(0).Selected = True
										If arrGridProp(i, 22) = "Y" AndAlso arrGridProp(i, 0) <> "Y" AndAlso Not ViewOnly Then
											.Rows(0).DefaultCellStyle.BackColor = SystemColors.ActiveCaption
										Else
											.Rows(0).DefaultCellStyle.BackColor = SystemColors.Control
											.Rows(0).DefaultCellStyle.ForeColor = SystemColors.ControlText
										End If
										''  Just in case the grid is emtpy, can't set this before assignment of data
										On Error Resume Next
										.FirstDisplayedScrollingRowIndex = 0
										On Error GoTo 0
									End If
								End If
							End With

						End If
					End If
				Next i
			End If

		End If

	End Sub

End Class
