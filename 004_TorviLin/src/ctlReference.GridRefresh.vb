' Reloads rows of the grdReference ListView and picks the input control that gets focus first.
' RefreshGrid saves the selected row's Tag and hands it to FilterReference so the reload can
' reselect it. UpdateGrid queries one record by its system row ID, ordered by arrSort, and formats
' each column by its arrSearch type code. It then either appends the record as a new row in add
' mode or overwrites the selected row's subitems. FindFirst scans arrFieldProp for the topmost,
' then leftmost, qualifying field and focuses it.
Imports CommonDBLayer

Partial Public Class ctlReference
	Inherits System.Windows.Forms.UserControl

	'Table class variables

	'general Table control variables

	Public Sub RefreshGrid()
		Dim objCurrent As ListViewItem = Nothing
		Dim strSelected As String = ""
		' IsSelected fills objCurrent with the selected item; its Tag carries the row ID, and
		' strSelected stays empty when nothing is selected.
		If IsSelected(grdReference, objCurrent, False) Then
			strSelected = objCurrent.Tag
		End If

		' The True and False calls bracket FilterReference, so keep them paired around it.
		UpdateControls(True)

		FilterReference(True, strSelected, False, False)

		UpdateControls(False)
	End Sub

	Private Sub UpdateGrid(ByVal strSaveSysRowID As Object, ByVal bolAddMode As Boolean)
		'******************************************************************************
		'Description:  Updates grid based on search criteria
		'Parameters:  strSaveSysRowID - sysrowid currently selected
		'             bolAddMode - determines if we are in add mode for adding a new grid row
		'Returns:     nothing
		'Modification history:
		'
		' Date      Reason
		' 11/17/11  Sort
		'******************************************************************************
		Dim varResult As Object
		Dim I As Integer
		Dim intUbound As Integer
		Dim ctlNewLI As ListViewItem
		Dim ctlNewSubItem As ListViewItem.ListViewSubItem
		Dim intPropRow As Integer
		Dim intIndex As Integer
		Dim strSortTable As String
		Dim strSQL As String
		Dim varInsert As Object

		strSortTable = ""
		' arrSort holds column names in row 0 and directions in row 1, and directions of NONE are
		' skipped. For example, NAME ASC and CODE NONE build "ORDER BY NAME ASC, ", which is
		' trimmed to "ORDER BY NAME ASC".
		intUbound = UBound(arrSort, 2)
		If intUbound >= 0 Then
			strSortTable = "ORDER BY "
			For intIndex = 0 To intUbound
				If arrSort(1, intIndex) <> "NONE" Then
					strSortTable = strSortTable & arrSort(0, intIndex) & " " & arrSort(1, intIndex) & ", "
				End If
			Next
			' Nine is the length of "ORDER BY ", so no added column means every direction was NONE
			' and the clause is dropped.
			If Len(strSortTable) > 9 Then
				strSortTable = Strings.Left(strSortTable, Len(strSortTable) - 2)
			Else
				strSortTable = ""
			End If
		End If

		' Matches only the row whose converted system row ID equals strSaveSysRowID, with strJoin
		' ANDed in front when present.
		strSQL = "SELECT " & strColumns & " FROM " & strFrom & " WHERE " & IIf(strJoin <> "", strJoin & " AND ", "") & _
				ConvertSysRowID(strTableName, strSysRowID) & " = " & _
				SQLSysRowIDType(intDBType, strSaveSysRowID, strSysRowIDType, "") & " "
		If Len(Trim(strSortTable)) > 0 Then
			strSQL = strSQL & strSortTable
		End If
		' If the query fails, the grid is left untouched.
		If Not objSWCommonDB.OpenSQL(strSQL, varResult, Nothing, False) Then
			Exit Sub
		End If

		If Not IsNothing(varResult) Then
			With grdReference
				If bolAddMode Then
					Dim intCount As Integer

					intCount = .Items.Count
					For intIndex = 0 To intCount - 1
						.Items.Item(intIndex).Selected = False
					Next intIndex

					' The new item's text and Tag are both the row ID, matching what RefreshGrid
					' reads back from Tag.
					ctlNewLI = .Items.Add(strSaveSysRowID)
					ctlNewLI.Tag = strSaveSysRowID
					m_intCurrRow = ctlNewLI.Index
					ctlNewLI.Selected = True
					ctlNewLI.EnsureVisible()
					.TopItem = ctlNewLI
				Else
					' Edit mode writes into the currently selected row.
					IsSelected(grdReference, ctlNewLI, False)
					m_intCurrRow = ctlNewLI.Index
				End If

				intUbound = UBound(varResult, 2)
				For I = 0 To intUbound
					' N, S and A values are decrypted and then formatted with arrFieldProp column
					' 27. Column 19 set to PERCENT, or containing "%", appends "%"; any other
					' value there is used as a format string.
					If arrSearch(I, 5) = "N" Or arrSearch(I, 5) = "S" Or arrSearch(I, 5) = "A" Then
						varInsert = CheckDecrypt(arrSearch(I, 13), varResult(0, I), True, arrSearch(I, 5))
						intPropRow = FindPropRow(arrSearch(I, 0), arrFieldProp, -1)
						If intPropRow >= 0 Then
							If Len(arrFieldProp(intPropRow, 27)) > 0 Then
								varInsert = Format(varInsert, arrFieldProp(intPropRow, 27))
							End If
						End If
						If Len(arrSearch(I, 19)) > 0 Then
							If arrSearch(I, 19) = "PERCENT" Or InStr(arrSearch(I, 19), "%") > 0 Then
								varInsert = varInsert & "%"
							Else
								varInsert = Format(varInsert, arrSearch(I, 19))
							End If
						End If
					Else
						' D values show Short Date, plus Medium Time when column 14 is Y.
						If arrSearch(I, 5) = "D" Then
							If arrSearch(I, 14) = "Y" Then
								varInsert = Format(varResult(0, I), "Short Date") & " " & Format(varResult(0, I), "Medium Time")
							Else
								varInsert = Format(varResult(0, I), "Short Date")
							End If
						Else
							' Numeric B values map 0 to No and anything else to Yes; text values
							' map only "Y" to Yes.
							If arrSearch(I, 5) = "B" Then
								If IsNumeric(varResult(0, I)) Then
									varInsert = IIf(varResult(0, I) = 0, "No", "Yes")
								Else
									varInsert = IIf(varResult(0, I) = "Y", "Yes", "No")
								End If
							Else
								varInsert = CheckDecrypt(arrSearch(I, 13), varResult(0, I), True, arrSearch(I, 5))
							End If
						End If
					End If

					If Not IsNothing(varInsert) Then
						If bolAddMode Then
							ctlNewSubItem = ctlNewLI.SubItems.Add("")
						Else
							ctlNewSubItem = ctlNewLI.SubItems(I + 1)
						End If
						ctlNewSubItem.Text = varInsert
					End If
				Next I
				If bolAddMode Then
					' Reselects the last item, which is the row just appended.
					.Items.Item(.Items.Count - 1).Selected = True
					.Items.Item(.Items.Count - 1).EnsureVisible()
					.TopItem = .Items.Item(.Items.Count - 1)
				End If
			End With
		End If

	End Sub

	Private Sub FindFirst(ByVal bolAdd As Boolean)
		'******************************************************************************
		'Description:  Sets up first control to be used in focus
		'Parameters:  bolAdd - determines if we are changing focus when adding
		'Returns:     nothing
		'Modification history:
		'
		' Date      Reason
		'******************************************************************************
		Dim I As Integer
		Dim intUbound As Integer
		Dim intHeight As Long
		Dim intWidth As Long

		' Focus is set only when the control shows edit buttons and is not grid-only.
		If Not bolGridOnly And bolEditButtons Then
			' The configured default focus is used unless adding.
			If bolFirstControlSet And Not bolAdd Then
				ctlFirst = ctlDefaultFocus
				bolctlFirstHasBeenSet = True
			Else
				'//Default First Control
				ctlFirst = Nothing
				'JIRA-58
				intHeight = tabReference.Height
				' The tab's size serves as the starting bound, so any control inside it can
				' qualify.
				intWidth = tabReference.Width

				intUbound = UBound(arrFieldProp)
				For I = 0 To intUbound
					If arrFieldProp(I, 17) = 0 And (arrFieldProp(I, 4) = "E" Or bolAdd) And arrFieldProp(I, 15) = "Y" And arrFieldProp(I, 18) = "Y" Then
						'not linked, editable or add mode, displayed, mandatory
						If InStr("C|D|N|S|A|B|M", arrFieldProp(I, 1)) > 0 Then
							If Len(arrFieldProp(I, 1)) > 0 Then
								If IsNothing(ctlFirst) Then
									ctlFirst = arrFieldProp(I, 44)
								End If

								If arrFieldProp(I, 17) = 0 Then
									' Keeps the smallest Top, with ties broken by the smaller
									' Left. For example, of two controls at Top 40, the one at
									' Left 10 beats the one at Left 200.
									If intHeight > arrFieldProp(I, 44).Top Or (intHeight = arrFieldProp(I, 44).Top And intWidth > arrFieldProp(I, 44).Left) Then
										bolctlFirstHasBeenSet = True
										ctlFirst = arrFieldProp(I, 44)
										intHeight = arrFieldProp(I, 44).Top
										intWidth = arrFieldProp(I, 44).Left
									End If
								End If
							End If
						End If
					End If
				Next I
			End If
			tabReference.SelectedIndex = 0
			' Focuses ctlFirst and records it in ctlCheck only if it is enabled and visible.
			If Not IsNothing(ctlFirst) Then
				If ctlFirst.Enabled And ctlFirst.Visible Then
					ctlFirst.Focus()
					ctlCheck = ctlFirst
				End If
			End If
		End If
	End Sub

End Class
