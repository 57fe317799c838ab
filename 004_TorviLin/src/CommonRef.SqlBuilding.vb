Option Strict Off
Option Explicit On
Imports CommonDBLayer
Partial Public Module CommonRef
	
	Function ConvertSysRowID(v_strTableName As String, v_strSysRowID As String) As String
		
		ConvertSysRowID = v_strSysRowID
		
		' Text starting with LTRIM, TRIM or RTRIM (any case) is taken as an expression and
		' returned unchanged. Anything else gets the table name as a prefix, so "Client" and "ID"
		' give "Client.ID".
		If UCase(Left(v_strSysRowID, 5)) <> "LTRIM" And UCase(Left(v_strSysRowID, 4)) <> "TRIM" And UCase(Left(v_strSysRowID, 5)) <> "RTRIM" Then
			ConvertSysRowID = v_strTableName & "." & v_strSysRowID
		End If
		
	End Function
	
	
	Public Function SQLSysRowIDType(intDBType As Integer, varText As Object, strSysRowIDType As String, Optional l_strSysRowIDType As String = "") As String
		
		' This function returns the quoted text that matches the specified recordset field.
		
		SQLSysRowIDType = ""
		
		' A non-empty override type takes precedence over strSysRowIDType.
		If Len(l_strSysRowIDType) = 0 Then
			l_strSysRowIDType = strSysRowIDType
		End If
		
		' The match is case-sensitive. Any code other than "C", "D" or "N" returns the empty
		' string set above.
		Select Case l_strSysRowIDType
			Case "C"
				SQLSysRowIDType = "'" & ApConv(CStr(varText)) & "'"
			Case "D"
				' CDate raises an error if varText cannot be read as a date.
				SQLSysRowIDType = SQLDate(intDBType, CDate(varText), Nothing)
			Case "N"
				SQLSysRowIDType = CStr(varText)
		End Select
		
		
	End Function
	
	
	' This function takes the link_tab_linkid and column_ref number and works out the
	' strScatterTables string and the strScatterJoin string
	' It is used by the wizard to add filters onto screens and by the screen source to search
	' Example
	' Link_tab_linkid   Column_Ref  Table_name
	'    2071525               1            Client
	'    2071525               2            CDL
	'           37             3            DocumentType
	' strScatterTables will be "DocumentType, Client, CDL"
	' strScatterJoin will be : "(DocumentType.UserName (+)= Client.DefaultUser) and (DocumentType.DocumentAccess (+)= CDL.CDLContactNumber) and "
	' If any of the joins are a self join then the tables will have an integer appended to the actual table name
	' So if the ChangedBy field was joined on the UserName field the join string will be
	' (DocumentType.UserName (+)= Client.DefaultUser) and (DocumentType.DocumentAccess (+)= CDL.CDLContactNumber) and "
	' strScatterTables will be "DocumentType, Client, CDL, Note1
	' strScatterJoin will be : "(DocumentType.UserName (+)= Client.DefaultUser) and (DocumentType.DocumentAccess (+)= CDL.CDLContactNumber) and
	' (DocumentType.ChangedBy (+)= Note1.UserName) and "
	' That is as far as it goes.  When the string is built with all the cross references joined the wizard and the screen source will adjust
	' the joins to match the where clause
	Public Function BuildReferenceStrings(ByRef objRefCommonDB As clsCommonDBLayer, ByRef arrFieldProp As Object, intDBType As Integer, TableNumber As Long, strTableName As String, arrColumn As Object, intRow As Integer, ByRef strScatterTables As String, ByRef strScatterJoin As String, ByRef strScatterCols As String) As Boolean
		
		Dim arrRefTab As Object
		Dim intLoop As Integer
		Dim intInnerLoop As Integer
		Dim lngUBoundRefTab As Integer
		Dim lngUBoundArrColumn As Integer
		Dim strSQL As String
		Dim strOuterTable As String
		Dim varTab_LinkID As Object
		
		varTab_LinkID = Nothing
		BuildReferenceStrings = True
		
		' First work out the first link table.  We may or may not need to add it to the from clause
		strSQL = "SELECT RefParent.TableName, RefColumn.CName, RefParent.DefWhereClause" & " FROM RefParent, RefColumn" & " WHERE RefParent.Tab_LinkID = " & NC(arrColumn(intRow, 26)) & " AND RefColumn.Tab_LinkID = RefParent.Tab_LinkID AND RefColumn.Col_ID = " & NC(arrColumn(intRow, 27))
		' Columns 26 and 27 of arrColumn hold the link table id and link column id. If any query
		' here fails or returns nothing, control falls through to the error message and False.
		If objRefCommonDB.OpenSQL(strSQL, varTab_LinkID, Nothing, False) Then
			
			If Not IsNothing(varTab_LinkID) Then
				
				' Setting the intLinkTabID so we can do a where clause too
				arrFieldProp(intRow, 22) = CC(varTab_LinkID(0, 0))
				arrFieldProp(intRow, 23) = CC(varTab_LinkID(0, 1))
				arrFieldProp(intRow, 25) = CC(varTab_LinkID(0, 2))
				
				' Add2Joins may replace strOuterTable with an alias, so the name is written back
				' after the call.
				strOuterTable = WF2(CC(varTab_LinkID(0, 0)), intDBType)
				Add2Joins(intDBType, WF2(strTableName, intDBType), WF2(arrColumn(intRow, 1), intDBType), strOuterTable, WF2(varTab_LinkID(0, 1), intDBType), strScatterTables, strScatterJoin)
				varTab_LinkID(0, 0) = strOuterTable
				
				' Ordering by Column_Ref fixes the order in which the extra tables are joined.
				strSQL = "SELECT RefAddLinks.Parent_Col_ID, RefParent.TableName, RefColumn.CName" & " FROM RefAddLinks, RefParent, RefColumn" & " WHERE RefAddLinks.Tab_LinkID = " & TableNumber & " AND RefAddLinks.Col_ID = " & arrColumn(intRow, 15) & " AND " & "RefAddLinks.LinkType = 'C' AND RefParent.Tab_LinkID = RefAddLinks.Link_Tab_LinkID AND " & "RefColumn.Tab_LinkID = RefAddLinks.Link_Tab_LinkID AND RefColumn.Col_ID = RefAddLinks.Link_Col_ID " & "ORDER BY RefAddLinks.Column_Ref"
				If objRefCommonDB.OpenSQL(strSQL, arrRefTab, Nothing, False) Then
					If Not IsNothing(arrRefTab) Then
						' Add additional tables going outwards from the starting table
						lngUBoundRefTab = UBound(arrRefTab, 1)
						
						For intLoop = 0 To lngUBoundRefTab
							
							' Check we have the right column.  Outer loop is rows
							lngUBoundArrColumn = UBound(arrColumn, 1)
							
							For intInnerLoop = 0 To lngUBoundArrColumn
								' Only the first arrColumn row whose column 15 matches is used. A
								' link with no matching row is skipped without error.
								If arrColumn(intInnerLoop, 15) = arrRefTab(intLoop, 0) Then
									' Get the outer table name
									strOuterTable = WF2(arrRefTab(intLoop, 1), intDBType)
									
									' Add an outer join to both the strScatterTables and the strScatterJoin
									Add2Joins(intDBType, WF2(strTableName, intDBType), WF2(arrColumn(intInnerLoop, 1), intDBType), strOuterTable, WF2(arrRefTab(intLoop, 2), intDBType), strScatterTables, strScatterJoin)
									arrRefTab(intLoop, 1) = strOuterTable
									
									Exit For
								End If
							Next intInnerLoop
						Next intLoop
					End If
				End If
				
				' varTab_LinkID is reused here for the display column from Col_ID in column 28, so
				' the first link table's name, as written back above, is taken again for it.
				strOuterTable = varTab_LinkID(0, 0)
				strSQL = "SELECT RefParent.TableName, RefColumn.CName" & " FROM RefParent, RefColumn" & " WHERE RefParent.Tab_LinkID = " & NC(arrColumn(intRow, 26)) & " AND RefColumn.Tab_LinkID = RefParent.Tab_LinkID AND RefColumn.Col_ID = " & NC(arrColumn(intRow, 28))
				If objRefCommonDB.OpenSQL(strSQL, varTab_LinkID, Nothing, False) Then
					If Not IsNothing(varTab_LinkID) Then
						' Setting the intLinkTabID so we can do a where clause too
						arrFieldProp(intRow, 24) = CC(varTab_LinkID(0, 1))
						
						' Add to the strScatterCols list
						strScatterCols = strScatterCols & UCase(strOuterTable) & "." & UCase(varTab_LinkID(0, 1)) & ", "
						' This is the only success exit. Earlier failures may leave
						' strScatterTables and strScatterJoin partly extended.
						Exit Function
					End If
				End If
			End If
		End If
		
		' Unable to add all cross reference tables to the join
		MsgBox("Unable to create a join with the child tables", vbCritical + vbOKOnly, "Critical Error")
		BuildReferenceStrings = False
		
	End Function
	
	' This takes in a Parent table and parent field.
	' It then works out the outer join string for the WHERE clause
	' Then by reference adds the ", ChildTableName" onto the end of the strTables string.
	' Note that this code doesn't check if a child table can be joined on more than one field
	Public Sub Add2Joins(intDBType As Integer, v_strParentTable As String, v_strParentField As String, ByRef r_strChildTable As String, v_strChildField As String, ByRef r_strFrom As String, ByRef r_strWhere As String, Optional v_blnForceNewAlias As Boolean = False, Optional v_strActualTableName As String = "", Optional v_strWhereInJoin As String = "")
		' The v_blnForceNewAlias booleaein indicates if the child table cannot be a duplicate
		' though the overhead of aliasing the ChildTableName will always be slightly more costly so set to false
		' only when you need to guarantee that two sets return different row sets
		' Also the default case for a SQL server join will not duplicate the child table so depending on intDBType the
		' second condition may change
		
		' Force everything to upper case
		v_strParentField = UCase(v_strParentField)
		r_strChildTable = UCase(r_strChildTable)
		v_strChildField = UCase(v_strChildField)
		
		' v_strParentTable is not upper-cased, so this self-join test is case-sensitive.
		If v_strParentTable = r_strChildTable Then
			v_blnForceNewAlias = True
		End If
		
		Dim lngPos As Integer
		Dim lngPos2 As Integer
		Dim lngCount As Integer
		Dim strTest As String
		Dim strTest2 As String
		
		' We don't need to worry about what the join type is altho we will check for an existing join that way.
		Select Case intDBType
			' These are Oracle-style (+) outer joins that keep every parent row. Alias forcing is
			' ignored in this branch.
			Case 1
				
				' Add the table to the FROM list if it isn't already there
				If InStr(r_strFrom, ", " & r_strChildTable & ", ") = 0 And Left(r_strFrom, Len(r_strChildTable & ", ")) <> r_strChildTable & ", " And Right(r_strFrom, Len(", " & r_strChildTable)) <> ", " & r_strChildTable And r_strChildTable <> r_strFrom Then
					r_strFrom = r_strFrom & ", " & UCase(r_strChildTable)
				End If
				
				' Now add the join to the where clause
				r_strWhere = r_strWhere & UCase(r_strChildTable) & "." & UCase(v_strChildField) & "(+) = " & v_strParentTable & "." & v_strParentField & " AND "
				
			Case 0, 2
				
				' Each new join wraps the whole existing FROM text in parentheses, for example "(A
				' LEFT JOIN B ON B.X = A.Y)".
				strTest = "LEFT JOIN " & r_strChildTable & " ON " & r_strChildTable & "." & v_strChildField & " = " & v_strParentTable & "." & v_strParentField
				
				' If an identical join already exists, nothing is added.
				If InStr(r_strFrom, strTest) = 0 Then
					
					' First check if r_strChildTable has already been added more than once
					lngCount = 0
					strTest = r_strChildTable
					strTest2 = r_strFrom
					lngPos = InStr(strTest2, "LEFT JOIN " & r_strChildTable & " ON " & r_strChildTable & "." & v_strChildField)
					' This finds the first free numbered alias, with the number placed inside
					' brackets when the name is bracketed, so "[NOTE]" becomes "[NOTE1]". Without
					' forcing and with no existing join on this field, the loop does not run and
					' strTest stays as the table name.
					Do While lngPos > 0 Or v_blnForceNewAlias
						lngCount = lngCount + 1
						If Right(r_strChildTable, 1) = "]" Then
							strTest = Left(r_strChildTable, Len(r_strChildTable) - 1) & CStr(lngCount) & "]"
						Else
							strTest = r_strChildTable & CStr(lngCount)
						End If
						strTest2 = r_strFrom
						lngPos = InStr(strTest2, "LEFT JOIN " & r_strChildTable & " " & strTest & " ON " & strTest & "." & v_strChildField)
						If v_blnForceNewAlias And lngPos = 0 Then
							Exit Do
						End If
					Loop 
					
					' Check if r_strChildTable has already been added
					lngPos = InStr(r_strFrom, "LEFT JOIN " & r_strChildTable)
					lngPos2 = 0
					If Len(Trim(v_strActualTableName)) > 0 Then
						' This also catches a table already joined in the form "ACTUAL ALIAS".
						lngPos2 = InStr(r_strFrom, "LEFT JOIN " & UCase(v_strActualTableName) & " " & r_strChildTable)
					End If
					If lngPos = 0 And lngPos2 = 0 And Not v_blnForceNewAlias Then
						' First time we have encountered a look up to this table
						
						' Add the join to the join string
						r_strFrom = "(" & r_strFrom & " LEFT JOIN " & r_strChildTable & " ON " & r_strChildTable & "." & v_strChildField & " = " & v_strParentTable & "." & v_strParentField
						
						' Now looking for a where clause specific to this join. Add it if we find it
						If Len(Trim(v_strWhereInJoin)) > 0 Then
							r_strFrom = r_strFrom & " AND " & v_strWhereInJoin
						End If
						
						r_strFrom = r_strFrom & ")"
					Else
						' We already have a join to this table
						
						' Has the table been found prior(not aliased)
						If strTest = r_strChildTable Then
							' Find the first ) after the existing join
							' One of lngpos or lngpos2 must be greater than zero
							If lngPos > 0 Then
								' The extra condition goes before the first ")" after the existing
								' join. This relies on that join's text containing no earlier ")".
								lngPos = InStr(lngPos, r_strFrom, ")")
							Else
								lngPos = InStr(lngPos2, r_strFrom, ")")
							End If
							
							' Add an additional where clause
							strTest = " AND " & r_strChildTable & "." & v_strChildField & " = " & v_strParentTable & "." & v_strParentField
							' This keeps the same condition from being added twice.
							If InStr(r_strFrom, strTest) = 0 Then
								r_strFrom = Left(r_strFrom, lngPos - 1) & strTest & Mid(r_strFrom, lngPos)
							End If
						Else
							' We have already have a join to that table but havent yet added a join to this specific field
							' First add the join to the join string
							r_strFrom = "(" & r_strFrom & " LEFT JOIN " & r_strChildTable & " " & strTest & " ON " & strTest & "." & v_strChildField & " = " & v_strParentTable & "." & v_strParentField
							
							' Now looking for a where clause specific to this join. Add it if we find it
							If Len(Trim(v_strWhereInJoin)) > 0 Then
								' Every occurrence of the WF2 form of the table name is changed to
								' the alias, so the condition refers to the aliased copy.
								r_strFrom = r_strFrom & " AND " & Replace(v_strWhereInJoin, WF2(r_strChildTable, intDBType), strTest, 1)
							End If
							
							' The alias is then returned through r_strChildTable so that callers
							' record it.
							r_strFrom = r_strFrom & ")"
							
							' Set the r_strChildTable to the new variable so we can collect the parents to us.
							r_strChildTable = strTest
						End If
					End If
				End If
				
				
			' "=*" is the old outer-join operator and keeps every parent row.
			Case Else
				' Add the table to the FROM list if it isn't already there
				If InStr(r_strFrom, ", " & r_strChildTable & ", ") = 0 And Left(r_strFrom, Len(r_strChildTable & ", ")) <> r_strChildTable & ", " And Right(r_strFrom, Len(", " & r_strChildTable)) <> ", " & r_strChildTable And r_strChildTable <> r_strFrom Then
					r_strFrom = r_strFrom & ", " & UCase(r_strChildTable)
				End If
				
				' Now add the join to the where clause
				r_strWhere = r_strWhere & UCase(r_strChildTable) & "." & UCase(v_strChildField) & " =* " & v_strParentTable & "." & v_strParentField & " AND "
				
		End Select
		
	End Sub
	
	' This function gets the strSysRowID and the strSysRowIDTypeFrom the table.
	' Requirements: The strSysRowID and strSysRowIDType parameters need to exist and
	' The objRefCommonDB needs to be set
	' The intDBType needs to be set
	' The v_lngTableNumber needs to be set
	Public Function GetDBSpecific(ByRef objRefCommonDB As clsCommonDBLayer, intDBType As Integer, v_lngTableNumber As Integer, ByRef r_strSysRowID As String, ByRef r_strSysRowIDType As String) As Boolean
		
		Dim varTableDef As Object
		Dim lngCount As Integer
		Dim intLoop As Integer
		Dim strSQL As String
		
		GetDBSpecific = True
		
		' Note that we select the sysrowidtype again but set it to the param we have to allow type casting eg. 'R to C
		strSQL = "SELECT DBType, SysRowIDType, SysRowID" & " FROM RefDBSpecific" & " WHERE Tab_LinkID = " & v_lngTableNumber & " AND (DBType = -1 or DBType = " & intDBType & ")"
		' This returns rows for this database type and for the default type -1.
		If objRefCommonDB.OpenSQL(strSQL, varTableDef, Nothing, False) Then
			
			If Not IsNothing(varTableDef) Then
				' UBound of dimension 1 is the row count minus one, so 0 means exactly one row.
				lngCount = UBound(varTableDef, 1)
				
				For intLoop = 0 To lngCount
					' A row for intDBType always applies, and if there are several, the last one
					' wins. A -1 row applies only when it is the only row. If there are no rows,
					' the outputs are left unchanged.
					If (varTableDef(intLoop, 0) = -1 And lngCount = 0) Or (varTableDef(intLoop, 0) = intDBType) Then
						r_strSysRowID = varTableDef(intLoop, 2)
						r_strSysRowIDType = varTableDef(intLoop, 1)
					End If
				Next intLoop
			End If
		Else
			' False is returned only when the query itself fails. An empty result still returns
			' True.
			GetDBSpecific = False
		End If
		
	End Function
	
End Module
