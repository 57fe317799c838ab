' Builds the list of fields a query builder can offer for one table, read from the RefParent,
' RefColumn, RefGrids, RefCombo and RefUDFCombo metadata tables, and can also show them in a
' TreeView. Fields are gathered level by level: the table's own columns first, then the columns of
' its grid child tables down to three grid levels, and then, while the list is walked, the columns
' of lookup tables behind combo fields. Each clsQBField records its position through ScreenType
' ("P", "G" or "C") and its Parent/ParentGrid link columns. Every tree node's Tag is either -1 for
' a grouping node or the 1-based index of its field in the returned Collection, so the tree and
' the Collection must stay in step.
Option Strict Off
Option Explicit On

Imports CommonDBLayer

Partial Public Module CommonQuery

	''' <summary>
	''' A TreeView must be passed unless v_blnNoTree is True, because the tree is cleared and filled
	''' without checking for Nothing. v_intLevelToShow is compared as a number, so 2 adds grid
	''' children and 3 adds deeper grid levels. v_strCustomHiddenFlags lets columns and grids with
	''' exactly that Flags value through, along with unflagged ones.
	''' </summary>
	Public Function BuildQBFields(ByVal objRefCommonDB As clsCommonDBLayer, ByVal v_lngTableNumber As Long, Optional ByVal treeFields As System.Windows.Forms.TreeView = Nothing, Optional ByVal v_blnSearchOnly As Boolean = False, Optional ByVal v_intLevelToShow As LevelType = LevelType.All, Optional ByVal v_blnSortAlpha As Boolean = True, Optional ByVal v_blnNoTree As Boolean = False, Optional ByVal v_blnCrystalReportsFormatted As Boolean = False, Optional ByVal v_strCustomHiddenFlags As String = "") As Collection

		' objChildField is reused for the child grid columns and later for combo lookup columns,
		' and objGrandChildField serves both the second and third grid levels.
		Dim objChildField,
                objChildGrids,
                objGrandChildField,
                objGrandChildGrids,
                objGreatGrandChildGrids As Arrayset
		' Together with lngParentGridLinkID this keeps the Tab_LinkID and Col_ID of the last
		' grandchild column read. The third-level fields store these as ParentGrid_Tab_LinkID2 and
		' ParentGrid_Col_ID2.
		Dim plngTabLinkID As Long

		Dim objOldList As Arrayset = Nothing
		Dim nodNew, nodNewCategory As System.Windows.Forms.TreeNode
		Dim nodOld As System.Windows.Forms.TreeNode = Nothing

		Dim rsCombo As Arrayset = Nothing

		Dim objNewField As clsQBField
		Dim objNewFields As New Collection

		' For each combo field these hold its own table and column and its grid parent, so every
		' lookup field added under it carries the same links.
		Dim lngGrandParentGridTable, lngGrandParentGridLinkID, lngParentTable, lngParentLinkID, lngParentGridLinkID As Long

		Dim lngCount As Integer
		Dim strSQL As String
		Dim strGridSQL As String
		Dim lngIndex As Integer

		' Used in every column query so fields come grouped by RefColumn.Tab. The tree code
		' depends on that grouping to start a new category node only when the category changes.
		Dim strSortCode As String
		Dim strLastCategory As String

		If v_blnSortAlpha Then
			strSortCode = "RefColumn.Tab, RTrim(RefColumn.SLabel) + RefColumn.Description"
		Else
			strSortCode = "RefColumn.Tab, RefColumn.TabIndex"
		End If

		' First get the parent details
		If v_blnNoTree = False Then
			' Clearing first keeps the Tag indexes valid, because they point into the Collection
			' built by this call only.
			treeFields.Nodes.Clear()
		End If

		' Single quotes are doubled because the flag value is put inside quoted SQL literals in
		' every query below.
		v_strCustomHiddenFlags = Replace(v_strCustomHiddenFlags, "'", "''")

		' Main table columns: types U, T and F and reference columns are left out, and QBField
		' must be 'N' or null. The parent and grid link columns are selected as literal zeros
		' because these fields sit on the main table itself.
		strSQL = "SELECT RefParent.Tab_LinkID, RefColumn.Col_ID, RefParent.User_Reference As Category, RefColumn.SLabel As FieldDesc, RefColumn.Description, RefColumn.CCombo, RefColumn.CType as FieldType, 'P' As ScreenType, 0 As Parent_Tab_LinkID, 0 As Parent_Col_ID, 0 As ParentGrid_Tab_LinkID, 0 As ParentGrid_Col_ID, RefColumn.CheckType, 0 As Grid_ID, 0 As ParentGrid_Tab_LinkID2, 0 As ParentGrid_Col_ID2, RefColumn.Encrypt, RefColumn.SuperEncrypt, RefColumn.CCNo " & "FROM RefParent INNER JOIN RefColumn ON RefColumn.Tab_LinkID = RefParent.Tab_LinkID " & "WHERE RefParent.Tab_LinkID = " & v_lngTableNumber & " AND " & "Not RefColumn.CType In ('U','T','F') AND " & "RefColumn.Reference <> 'Y' AND " & "(RefColumn.QBField = 'N' OR RefColumn.QBField Is Null) AND (RefColumn.Flags Is Null OR RefColumn.Flags = '' OR RefColumn.Flags = '" & v_strCustomHiddenFlags & "') "

		' Column type M is left out only when the list is built for Crystal Reports formatting.
		If v_blnCrystalReportsFormatted Then
			strSQL = strSQL & "AND RefColumn.CType <> 'M' "
		End If

		strSQL = strSQL & "ORDER BY " & strSortCode

		' If the main query fails, the function ends with its return value never set, so the
		' caller gets Nothing instead of a Collection.
		If objRefCommonDB.OpenArraySet(strSQL, objOldList) = False Then
			GoTo ExtractErr
		End If

		objOldList.MoveFirst()

		' Main table fields are added first, so the first Collection items are always the main
		' table's columns, in sort order.
		Do While objOldList.EOF = False
			objNewField = New clsQBField
			objNewField.Tab_LinkID = objOldList.DefField("Tab_LinkID").Value(-1)
			objNewField.Col_ID = objOldList.DefField("Col_ID").Value(-1)
			objNewField.Category = objOldList.DefField("Category").Value(-1)
			objNewField.FieldDesc = objOldList.DefField("FieldDesc").Value(-1)
			objNewField.Description = objOldList.DefField("Description").Value(-1)
			objNewField.CCombo = objOldList.DefField("CCombo").Value(-1)
			objNewField.FieldType = objOldList.DefField("FieldType").Value(-1)
			objNewField.ScreenType = objOldList.DefField("ScreenType").Value(-1)
			objNewField.Parent_Tab_LinkID = objOldList.DefField("Parent_Tab_LinkID").Value(-1)
			objNewField.Parent_Col_ID = objOldList.DefField("Parent_Col_ID").Value(-1)
			objNewField.ParentGrid_Tab_LinkID = objOldList.DefField("ParentGrid_Tab_LinkID").Value(-1)
			objNewField.ParentGrid_Col_ID = objOldList.DefField("ParentGrid_Col_ID").Value(-1)
			objNewField.CheckType = objOldList.DefField("CheckType").Value(-1)
			objNewField.Grid_ID = objOldList.DefField("Grid_ID").Value(-1)
			objNewField.ParentGrid_Tab_LinkID2 = objOldList.DefField("ParentGrid_Tab_LinkID2").Value(-1)
			objNewField.ParentGrid_Col_ID2 = objOldList.DefField("ParentGrid_Col_ID2").Value(-1)
			objNewField.Encrypt = objOldList.DefField("Encrypt").Value(-1)
			objNewField.SuperEncrypt = objOldList.DefField("SuperEncrypt").Value(-1)
			objNewField.CCNo = objOldList.DefField("CCNo").Value(-1)
			objNewFields.Add(objNewField)
			objOldList.MoveNext()
		Loop

		' Then get children

		' If all or several levels of children are requested
		If v_intLevelToShow >= 2 Or v_intLevelToShow = LevelType.All Then
			' GROUP BY over both columns returns each grid and child table pair once, even if
			' RefGrids has several rows for it.
			strGridSQL = "SELECT Grid_ID, Child_Tab_LinkID FROM RefGrids " & _
                     "WHERE Tab_LinkID = " & v_lngTableNumber & _
                     " AND (RefGrids.Flags Is Null OR RefGrids.Flags = '' OR RefGrids.Flags = '" & v_strCustomHiddenFlags & "') GROUP BY Grid_ID, Child_Tab_LinkID"
			' A failed or empty grid query just skips the child levels, so the main fields are
			' still returned.
			If objRefCommonDB.OpenArraySet(strGridSQL, objChildGrids) Then
				With objChildGrids
					If Not .IsEmptySet() Then
						.MoveFirst()

						Do While Not .EOF

							' Unlike the main table query, QBField must be exactly 'N' here, so
							' child columns with a null QBField are not offered.
							strSQL = "SELECT RefParent.Tab_LinkID, RefColumn.Col_ID, RefParent.User_Reference As Category, RefColumn.SLabel As FieldDesc, RefColumn.Description, RefColumn.CCombo, RefColumn.CType as FieldType, 0 As Parent_Tab_LinkID, 0 As Parent_Col_ID, 0 As ParentGrid_Tab_LinkID, 0 As ParentGrid_Col_ID, RefColumn.CheckType, 0 As Grid_ID, RefColumn.Encrypt, RefColumn.SuperEncrypt, RefColumn.CCNo " & "FROM RefParent INNER JOIN RefColumn ON RefColumn.Tab_LinkID = RefParent.Tab_LinkID " & "WHERE RefParent.Tab_LinkID = " & objChildGrids.DefField("Child_Tab_LinkID").Value(-1) & " AND " & "Not RefColumn.CType In ('U','T','F') AND " & "RefColumn.Reference <> 'Y' AND RefColumn.QBField = 'N' AND " & "(RefColumn.Flags Is Null OR RefColumn.Flags = '' OR RefColumn.Flags = '" & v_strCustomHiddenFlags & "') " & "ORDER BY " & strSortCode

							If objRefCommonDB.OpenArraySet(strSQL, objChildField) Then
								If Not objChildField.IsEmptySet() Then
									objChildField.MoveFirst()

									Do While Not objChildField.EOF
										objNewField = New clsQBField
										objNewField.Tab_LinkID = objChildField.DefField("Tab_LinkID").Value(-1)
										objNewField.Col_ID = objChildField.DefField("Col_ID").Value(-1)
										objNewField.Category = objChildField.DefField("Category").Value(-1)
										objNewField.FieldDesc = objChildField.DefField("FieldDesc").Value(-1)
										objNewField.Description = objChildField.DefField("Description").Value(-1)
										objNewField.CCombo = objChildField.DefField("CCombo").Value(-1)
										objNewField.FieldType = objChildField.DefField("FieldType").Value(-1)
										' Grid fields have no direct parent column. The grid they
										' belong to is identified by Grid_ID, taken from the
										' current RefGrids row and not from the column query.
										objNewField.ScreenType = "G"
										objNewField.Parent_Tab_LinkID = 0
										objNewField.Parent_Col_ID = 0
										objNewField.ParentGrid_Tab_LinkID = objChildField.DefField("ParentGrid_Tab_LinkID").Value(-1)
										objNewField.ParentGrid_Col_ID = objChildField.DefField("ParentGrid_Col_ID").Value(-1)
										' CheckType is normalised so any value other than "Y",
										' including null or blank, becomes "N".
										objNewField.CheckType = IIf(Utility.CC(objChildField.DefField("CheckType").Value(-1)) = "Y", "Y", "N")
										objNewField.Grid_ID = objChildGrids.DefField("Grid_ID").Value(-1)
										objNewField.Encrypt = objChildField.DefField("Encrypt").Value(-1)
										objNewField.SuperEncrypt = objChildField.DefField("SuperEncrypt").Value(-1)
										objNewField.CCNo = objChildField.DefField("CCNo").Value(-1)
										objNewFields.Add(objNewField)
										objChildField.MoveNext()
									Loop
								End If
							End If

							' If all or several levels of children are requested
							If v_intLevelToShow >= 3 Or v_intLevelToShow = LevelType.All Then
								' This RefGrids query has no Flags filter, so grids below the
								' first level are listed whatever their flags are.
								strGridSQL = "SELECT Grid_ID, Child_Tab_LinkID FROM RefGrids " & _
                                        "WHERE Tab_LinkID = " & objChildGrids.DefField("Child_Tab_LinkID").Value(-1) & " GROUP BY Grid_ID, Child_Tab_LinkID"
								If objRefCommonDB.OpenArraySet(strGridSQL, objGrandChildGrids) Then
									With objGrandChildGrids
										If Not .IsEmptySet() Then
											.MoveFirst()

											Do While Not .EOF

												strSQL = "SELECT RefParent.Tab_LinkID, RefColumn.Col_ID, RefParent.User_Reference As Category, RefColumn.SLabel As FieldDesc, RefColumn.Description, RefColumn.CCombo, RefColumn.CType as FieldType, 0 As Parent_Tab_LinkID, 0 As Parent_Col_ID, 0 As ParentGrid_Tab_LinkID, 0 As ParentGrid_Col_ID, RefColumn.CheckType, 0 As Grid_ID, RefColumn.Encrypt, RefColumn.SuperEncrypt, RefColumn.CCNo " & "FROM RefParent INNER JOIN RefColumn ON RefColumn.Tab_LinkID = RefParent.Tab_LinkID " & "WHERE RefParent.Tab_LinkID = " & objGrandChildGrids.DefField("Child_Tab_LinkID").Value(-1) & " AND " & "Not RefColumn.CType In ('U','T','F') AND " & "RefColumn.Reference <> 'Y' AND RefColumn.QBField = 'N' AND " & "(RefColumn.Flags Is Null OR RefColumn.Flags = '' OR RefColumn.Flags = '" & v_strCustomHiddenFlags & "') " & "ORDER BY " & strSortCode

												If objRefCommonDB.OpenArraySet(strSQL, objGrandChildField) Then
													If Not objGrandChildField.IsEmptySet() Then
														objGrandChildField.MoveFirst()

														Do While Not objGrandChildField.EOF
															' Overwritten on every row, so after the loop these
															' hold the last grandchild column returned, and the
															' next level uses that one column as its link.
															plngTabLinkID = objGrandChildField.DefField("Tab_LinkID").Value(-1)
															lngParentGridLinkID = objGrandChildField.DefField("Col_ID").Value(-1)

															objNewField = New clsQBField
															objNewField.Tab_LinkID = objGrandChildField.DefField("Tab_LinkID").Value(-1)
															objNewField.Col_ID = objGrandChildField.DefField("Col_ID").Value(-1)
															' The " (1)" suffix gives second-level grid fields
															' their own category name, and so their own tree
															' node, even when the table's User_Reference matches
															' a first-level category.
															objNewField.Category = objGrandChildField.DefField("Category").Value(-1) & " (1)"
															objNewField.FieldDesc = objGrandChildField.DefField("FieldDesc").Value(-1)
															objNewField.Description = objGrandChildField.DefField("Description").Value(-1)
															objNewField.CCombo = objGrandChildField.DefField("CCombo").Value(-1)
															objNewField.FieldType = objGrandChildField.DefField("FieldType").Value(-1)
															objNewField.ScreenType = "G"
															objNewField.Parent_Tab_LinkID = objGrandChildField.DefField("Parent_Tab_LinkID").Value(-1)
															objNewField.Parent_Col_ID = objGrandChildField.DefField("Parent_Col_ID").Value(-1)
															objNewField.ParentGrid_Tab_LinkID = objChildField.DefField("Tab_LinkID").Value(-1)
															objNewField.ParentGrid_Col_ID = objChildField.DefField("Col_ID").Value(-1)
															objNewField.CheckType = IIf(Utility.CC(objGrandChildField.DefField("CheckType").Value(-1)) = "Y", "Y", "N")
															objNewField.Grid_ID = objGrandChildGrids.DefField("Grid_ID").Value(-1)
															objNewField.Encrypt = objGrandChildField.DefField("Encrypt").Value(-1)
															objNewField.SuperEncrypt = objGrandChildField.DefField("SuperEncrypt").Value(-1)
															objNewField.CCNo = objGrandChildField.DefField("CCNo").Value(-1)
															objNewFields.Add(objNewField)
															objGrandChildField.MoveNext()
														Loop
													End If
												End If

												' This runs for each grandchild grid whether or not
												' its column query returned any rows.
												strGridSQL = "SELECT Grid_ID, Child_Tab_LinkID FROM RefGrids " & _
                                                    "WHERE Tab_LinkID = " & objGrandChildGrids.DefField("Child_Tab_LinkID").Value(-1) & _
                                                    " GROUP BY Grid_ID, Child_Tab_LinkID"
												If objRefCommonDB.OpenArraySet(strGridSQL, objGreatGrandChildGrids) Then
													With objGreatGrandChildGrids
														If Not .IsEmptySet() Then
															.MoveFirst()
															Do While Not .EOF

																strSQL = "SELECT RefParent.Tab_LinkID, RefColumn.Col_ID, RefParent.User_Reference As Category, RefColumn.SLabel As FieldDesc, RefColumn.Description, RefColumn.CCombo, RefColumn.CType as FieldType, 0 As Parent_Tab_LinkID, 0 As Parent_Col_ID, 0 As ParentGrid_Tab_LinkID, 0 As ParentGrid_Col_ID, RefColumn.CheckType, 0 As Grid_ID, RefColumn.Encrypt, RefColumn.SuperEncrypt, RefColumn.CCNo " & "FROM RefParent INNER JOIN RefColumn ON RefColumn.Tab_LinkID = RefParent.Tab_LinkID " & "WHERE RefParent.Tab_LinkID = " & objGreatGrandChildGrids.DefField("Child_Tab_LinkID").Value(-1) & " AND " & "Not RefColumn.CType In ('U','T','F') AND " & "RefColumn.Reference <> 'Y' AND RefColumn.QBField = 'N' AND " & "(RefColumn.Flags Is Null OR RefColumn.Flags = '' OR RefColumn.Flags = '" & v_strCustomHiddenFlags & "') " & "ORDER BY " & strSortCode

																If objRefCommonDB.OpenArraySet(strSQL, objGrandChildField) Then
																	If Not objGrandChildField.IsEmptySet() Then
																		objGrandChildField.MoveFirst()

																		Do While Not objGrandChildField.EOF
																			objNewField = New clsQBField
																			objNewField.Tab_LinkID = objGrandChildField.DefField("Tab_LinkID").Value(-1)
																			objNewField.Col_ID = objGrandChildField.DefField("Col_ID").Value(-1)
																			' Third-level fields are marked " (2)" to keep their
																			' category apart from the same table at higher
																			' levels.
																			objNewField.Category = objGrandChildField.DefField("Category").Value(-1) & " (2)"
																			objNewField.FieldDesc = objGrandChildField.DefField("FieldDesc").Value(-1)
																			objNewField.Description = objGrandChildField.DefField("Description").Value(-1)
																			objNewField.CCombo = objGrandChildField.DefField("CCombo").Value(-1)
																			objNewField.FieldType = objGrandChildField.DefField("FieldType").Value(-1)
																			objNewField.ScreenType = "G"
																			objNewField.Parent_Tab_LinkID = objGrandChildField.DefField("Parent_Tab_LinkID").Value(-1)
																			objNewField.Parent_Col_ID = objGrandChildField.DefField("Parent_Col_ID").Value(-1)
																			objNewField.ParentGrid_Tab_LinkID = objChildField.DefField("Tab_LinkID").Value(-1)
																			objNewField.ParentGrid_Col_ID = objChildField.DefField("Col_ID").Value(-1)
																			objNewField.CheckType = IIf(Utility.CC(objGrandChildField.DefField("CheckType").Value(-1)) = "Y", "Y", "N")
																			' Grid_ID comes from the great-grandchild grid row,
																			' while the second-level link is kept in the *2
																			' properties just below.
																			objNewField.Grid_ID = objGreatGrandChildGrids.DefField("Grid_ID").Value(-1)
																			objNewField.ParentGrid_Tab_LinkID2 = plngTabLinkID
																			objNewField.ParentGrid_Col_ID2 = lngParentGridLinkID
																			objNewField.Encrypt = objGrandChildField.DefField("Encrypt").Value(-1)
																			objNewField.SuperEncrypt = objGrandChildField.DefField("SuperEncrypt").Value(-1)
																			objNewField.CCNo = objGrandChildField.DefField("CCNo").Value(-1)
																			objNewFields.Add(objNewField)
																			objGrandChildField.MoveNext()
																		Loop
																	End If
																End If

																' Inside the nested With blocks this advances
																' objGreatGrandChildGrids. The calls further out
																' advance objGrandChildGrids and then objChildGrids,
																' each moving the set of its own enclosing With.
																.MoveNext()
															Loop
														End If
													End With
												End If

												' Advances objGrandChildGrids, since the innermost
												' With has already closed.
												.MoveNext()
											Loop
										End If
									End With
								End If
							End If

							' Advances objChildGrids, the outermost grid set.
							.MoveNext()
						Loop
					End If

				End With
			End If
		End If

		' The tree and the combo lookups are built only when at least one field was found. An
		' empty Collection is returned otherwise.
		If objNewFields.Count > 0 Then

			' The first category node is made from item 1 before the loop, so the loop's change
			' test only adds nodes for later categories.
			objNewField = objNewFields.Item(1)
			strLastCategory = Utility.CC(objNewField.Category)

			If v_blnNoTree = False Then
				nodNewCategory = treeFields.Nodes.Add(strLastCategory)
				nodNewCategory.ToolTipText = objNewField.Description
				' A Tag of -1 marks a node that is not a field: category nodes here, and combo
				' field nodes once lookup fields hang under them.
				nodNewCategory.Tag = -1
			End If

			' The count is taken once before the loop, so lookup fields appended during the loop
			' are not visited again and cannot start their own combo lookup.
			lngCount = objNewFields.Count

			For lngIndex = 1 To lngCount
				objNewField = objNewFields.Item(lngIndex)
				' A blank or whitespace-only label is replaced by Description, so every tree node
				' has visible text.
				If Len(Trim(objNewField.FieldDesc)) > 0 Then
					objNewField.FieldDesc = objNewField.FieldDesc
				Else
					objNewField.FieldDesc = objNewField.Description
				End If

				If v_blnNoTree = False Then
					' Only consecutive fields share a node. If a category appeared again after a
					' different one, it would get a second node with the same text.
					If strLastCategory <> Utility.CC(objNewField.Category) Then
						strLastCategory = Utility.CC(objNewField.Category)
						nodNewCategory = treeFields.Nodes.Add(strLastCategory)
						nodNewCategory.ToolTipText = objNewField.Description
						nodNewCategory.Tag = -1
					End If
					nodNew = nodNewCategory.Nodes.Add(Utility.CC(objNewField.FieldDesc))
					' The Tag is the 1-based Collection index, so a selected node can be mapped
					' back to its clsQBField with objNewFields.Item(Tag).
					nodNew.Tag = lngIndex
					nodNew.ToolTipText = objNewField.Description
				End If

				' Combo fields get the columns of their lookup table added as extra "C" fields,
				' but only when no RefUDFCombo rows are defined for that column.
				If objNewField.CCombo = "Y" Then
					lngGrandParentGridTable = objNewField.ParentGrid_Tab_LinkID
					lngGrandParentGridLinkID = objNewField.ParentGrid_Col_ID
					lngParentTable = objNewField.Tab_LinkID
					lngParentLinkID = objNewField.Col_ID

					strSQL = "SELECT Count(*) As CountOfCombo FROM RefUDFCombo WHERE Tab_LinkID = " & lngParentTable & " AND Col_ID = " & lngParentLinkID

					objRefCommonDB.OpenArraySet(strSQL, rsCombo)

					' The lookup is skipped when the combo has its own RefUDFCombo entries. For
					' example, a count of 3 means no fields are added under it.
					If rsCombo.DefField("CountOfCombo").Value(-1) = 0 Then

						' Lookup columns must also be Visible 'Y', and here a QBField of anything
						' but 'Y' is allowed. GROUP BY removes duplicate rows that would come from
						' several RefCombo links to the same table.
						strSQL = "SELECT RefColumn.Tab_LinkID, RefColumn.Col_ID, RefParent.User_Reference As Category, RefColumn.SLabel As FieldDesc, RefColumn.Description, RefColumn.CType as FieldType, RefColumn.CheckType, RefColumn.Encrypt " & "FROM (RefCombo INNER JOIN RefParent ON RefParent.Tab_LinkID = RefCombo.Combo_Tab_LinkID) INNER JOIN RefColumn ON RefColumn.Tab_LinkID = RefParent.Tab_LinkID " & "WHERE RefCombo.Tab_LinkID = " & lngParentTable & " AND RefCombo.Col_ID = " & lngParentLinkID & " AND " & "Not RefColumn.CType In ('U','T','F') AND " & "RefColumn.Reference <> 'Y' AND RefColumn.Visible = 'Y' AND (RefColumn.QBField <> 'Y' OR RefColumn.QBField Is Null) " & "AND (RefColumn.Flags Is Null OR RefColumn.Flags = '' OR RefColumn.Flags = '" & v_strCustomHiddenFlags & "') " & "GROUP BY RefColumn.Tab_LinkID, RefColumn.Col_ID, RefParent.User_Reference, RefColumn.Tab, RefColumn.SLabel, RefColumn.Description, RefColumn.CType, RefColumn.CheckType, RefColumn.TabIndex, RefColumn.Encrypt ORDER BY " & strSortCode

						If objRefCommonDB.OpenArraySet(strSQL, objChildField) Then
							If Not objChildField.IsEmptySet() Then
								objChildField.MoveFirst()

								Do While Not objChildField.EOF
									' Rows belonging to the main table are skipped; the
									' lookup rows after them are still read.
									If objChildField.DefField("Tab_LinkID").Value(-1) = v_lngTableNumber Then
										objChildField.MoveNext()
										Continue Do
									End If

									objNewField = New clsQBField
									objNewField.Tab_LinkID = objChildField.DefField("Tab_LinkID").Value(-1)
									objNewField.Col_ID = objChildField.DefField("Col_ID").Value(-1)
									objNewField.Category = objChildField.DefField("Category").Value(-1)

									' A label and description are joined for display. For example,
									' SLabel "Name" with Description "Customer" gives "Name
									' (Customer)", and a blank label gives just "Customer".
									If Len(Trim(CStr(objChildField.DefField("FieldDesc").Value(-1)))) > 0 Then
										objNewField.FieldDesc = objChildField.DefField("FieldDesc").Value(-1) & " (" & objChildField.DefField("Description").Value(-1) & ")"
									Else
										objNewField.FieldDesc = objChildField.DefField("Description").Value(-1)
									End If

									objNewField.Description = objChildField.DefField("Description").Value(-1)
									objNewField.FieldType = objChildField.DefField("FieldType").Value(-1)
									' ScreenType "C" marks a lookup field, and the Parent_* values
									' point back to the combo column it was reached through.
									objNewField.ScreenType = "C"
									objNewField.Parent_Tab_LinkID = lngParentTable
									objNewField.Parent_Col_ID = lngParentLinkID
									objNewField.ParentGrid_Tab_LinkID = lngGrandParentGridTable
									objNewField.ParentGrid_Col_ID = lngGrandParentGridLinkID
									objNewField.CheckType = IIf(Utility.CC(objChildField.DefField("CheckType").Value(-1)) = "Y", "Y", "N")
									objNewField.Encrypt = objChildField.DefField("Encrypt").Value(-1)
									objNewFields.Add(objNewField)
									If v_blnNoTree = False Then
										' Once the combo field gets at least one lookup child, its
										' own node stops naming a field, and only the children can
										' be chosen.
										nodNew.Tag = -1
										nodOld = nodNew.Nodes.Add(Utility.CC(objNewField.FieldDesc))
										' The field was just appended, so Count is its 1-based
										' index, which keeps the same Tag rule as the field nodes
										' above.
										nodOld.Tag = objNewFields.Count
										nodOld.ToolTipText = objNewField.Description
									End If

									objChildField.MoveNext()
								Loop

							End If
						End If
					End If
				End If

			Next lngIndex

		End If

		' The Collection holds every field found, in insertion order: main, grid levels, then
		' lookup fields after all of those.
		BuildQBFields = objNewFields

		Exit Function
' Reached only when the main column query fails, and the function then ends with no result
' assigned.
ExtractErr:
	End Function
End Module
