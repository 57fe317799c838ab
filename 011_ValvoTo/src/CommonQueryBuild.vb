Imports CommonDBLayer

Partial Public Module CommonQuery

    ''' <summary>
    ''' Builds the query for the chosen display fields (colSelect, in their order, with aggregate and sort),
    ''' the filter rows (colWhere, with groups and AND/OR links) and the caller's where clause (r_strWhere
    ''' on entry). Lookup fields are joined to their lookup table and grid fields to their child table
    ''' (in a filter, through EXISTS when r_blnUseWhereForJoins is set). r_strFrom (the caller's FROM, or the
    ''' screen's table when empty) and r_strWhere come back as the clauses used, without FROM and WHERE;
    ''' r_strSQLCount counts the rows they give.
    ''' </summary>
    Public Function BuildSQLString(ByVal v_intDBType As Integer, ByVal objRefCommonDB As clsCommonDBLayer, ByVal v_lngTableNumber As Long, ByVal colSelect As Collection, ByVal colWhere As Collection, ByVal objQBFields As Collection, Optional ByRef r_strSQLCount As String = "", Optional ByRef r_strFrom As String = "", Optional ByRef r_strWhere As String = "", Optional ByVal v_blnCrystalReportsFormatted As Boolean = False, Optional ByRef strSysRowID As String = "", Optional ByVal r_blnUseWhereForJoins As Boolean = True) As String
        Dim strFrom As String
        Dim strRelWhere As String = ""
        Dim strSelect As String = ""
        Dim strGroupBy As String = ""
        Dim strOrderBy As String = ""
        Dim strCond As String = ""
        Dim strWhere As String = ""
        Dim strExpr As String
        Dim strExists As String = ""
        Dim blnAggregate As Boolean = False
        Dim objSelect As clsSelect
        Dim objWhere As clsWhere
        Dim i As Integer

        strFrom = CC(r_strFrom)
        If Len(Trim(strFrom)) = 0 Then strFrom = QBTableCol(objRefCommonDB, v_lngTableNumber, 0, v_intDBType, v_blnCrystalReportsFormatted)

        For Each objSelect In colSelect
            strExpr = QBFieldExpr(objRefCommonDB, objQBFields(objSelect.FieldID), v_lngTableNumber, v_intDBType, v_blnCrystalReportsFormatted, strFrom, strRelWhere, False, strExists)
            If Len(CC(objSelect.Aggregate)) > 0 Then
                blnAggregate = True
                strExpr = objSelect.Aggregate & "(" & strExpr & ")"
            Else
                strGroupBy = strGroupBy & strExpr & ", "
            End If
            strSelect = strSelect & strExpr & ", "
            If objSelect.Sort = "A" Or objSelect.Sort = "D" Then strOrderBy = strOrderBy & strExpr & IIf(objSelect.Sort = "D", " DESC", "") & ", "
        Next

        For i = 1 To colWhere.Count
            objWhere = colWhere(i)
            strExpr = QBFieldExpr(objRefCommonDB, objQBFields(objWhere.FieldID), v_lngTableNumber, v_intDBType, v_blnCrystalReportsFormatted, strFrom, strRelWhere, r_blnUseWhereForJoins, strExists)
            strExpr = QBCondition(strExpr, objWhere, objQBFields(objWhere.FieldID), v_intDBType)
            ' A grid field's condition goes inside the open EXISTS (... AND that GetGridRelation gives.
            If Len(strExists) > 0 Then strExpr = strExists & strExpr & ")"
            strCond = strCond & IIf(objWhere.BeginGroup, "(", "") & strExpr & IIf(objWhere.EndGroup, ")", "")
            If i < colWhere.Count Then strCond = strCond & " " & objWhere.Operator_ & " "
        Next i

        If Len(Trim(CC(r_strWhere))) > 0 Then strWhere = "(" & r_strWhere & ")"
        If Len(strRelWhere) > 0 Then strWhere = strWhere & IIf(Len(strWhere) > 0, " AND ", "") & Left(strRelWhere, Len(strRelWhere) - Len(" AND "))
        If Len(strCond) > 0 Then strWhere = strWhere & IIf(Len(strWhere) > 0, " AND ", "") & "(" & strCond & ")"

        r_strFrom = strFrom
        r_strWhere = strWhere
        r_strSQLCount = "SELECT Count(*) FROM " & strFrom & IIf(Len(strWhere) > 0, " WHERE " & strWhere, "")

        If Len(strSelect) = 0 Then strSelect = "*, "
        BuildSQLString = "SELECT " & Left(strSelect, Len(strSelect) - 2) & " FROM " & strFrom & IIf(Len(strWhere) > 0, " WHERE " & strWhere, "")
        If blnAggregate And Len(strGroupBy) > 0 Then BuildSQLString = BuildSQLString & " GROUP BY " & Left(strGroupBy, Len(strGroupBy) - 2)
        If Len(strOrderBy) > 0 Then BuildSQLString = BuildSQLString & " ORDER BY " & Left(strOrderBy, Len(strOrderBy) - 2)

    End Function

    ''' <summary>
    ''' The table name of v_lngTab_LinkID, or with a column ID its TABLE.COLUMN, each part through Wf.
    ''' </summary>
    Private Function QBTableCol(ByVal objRefCommonDB As clsCommonDBLayer, ByVal v_lngTab_LinkID As Long, ByVal v_lngCol_ID As Long, ByVal v_intDBType As Integer, ByVal v_blnCrystal As Boolean) As String
        Dim arsCol As Arrayset = Nothing
        objRefCommonDB.OpenArraySet("SELECT RefParent.TableName, RefColumn.CName FROM RefParent LEFT JOIN RefColumn ON RefColumn.Tab_LinkID = RefParent.Tab_LinkID AND RefColumn.Col_ID = ? WHERE RefParent.Tab_LinkID = ?", arsCol, v_lngCol_ID, v_lngTab_LinkID)
        If arsCol.IsEmptySet Then Return ""
        If v_lngCol_ID = 0 Then Return Wf(CC(arsCol("TableName").Value), v_intDBType, v_blnCrystal)
        Return Wf(UCase(CC(arsCol("TableName").Value)), v_intDBType, v_blnCrystal) & "." & Wf(UCase(CC(arsCol("CName").Value)), v_intDBType, v_blnCrystal)
    End Function

    ''' <summary>
    ''' The column expression of a field, joining what it needs to r_strFrom / r_strRelWhere: a lookup
    ''' field ("C") its lookup table, a grid field ("G") its child table. With v_blnExists a first-level
    ''' grid field is not joined; r_strExists then holds the open EXISTS (... AND for its condition.
    ''' </summary>
    Private Function QBFieldExpr(ByVal objRefCommonDB As clsCommonDBLayer, ByVal objField As clsQBField, ByVal v_lngTableNumber As Long, ByVal v_intDBType As Integer, ByVal v_blnCrystal As Boolean, ByRef r_strFrom As String, ByRef r_strRelWhere As String, ByVal v_blnExists As Boolean, ByRef r_strExists As String) As String
        Dim strOverRide As String = ""
        Dim strFromCopy As String = r_strFrom
        Dim strWhereCopy As String = ""

        r_strExists = ""
        Select Case objField.ScreenType
            Case "G"
                If objField.ParentGrid_Tab_LinkID > 0 Then
                    GetGridRelation(objRefCommonDB, v_lngTableNumber, objField.ParentGrid_Tab_LinkID, r_strFrom, r_strRelWhere, v_intDBType, 0, v_blnCrystal)
                    GetGridRelation(objRefCommonDB, objField.ParentGrid_Tab_LinkID, objField.Tab_LinkID, r_strFrom, r_strRelWhere, v_intDBType, objField.Grid_ID, v_blnCrystal)
                Else
                    If v_blnExists Then GetGridRelation(objRefCommonDB, v_lngTableNumber, objField.Tab_LinkID, strFromCopy, strWhereCopy, v_intDBType, objField.Grid_ID, v_blnCrystal, r_strExists)
                    If Len(r_strExists) = 0 Then GetGridRelation(objRefCommonDB, v_lngTableNumber, objField.Tab_LinkID, r_strFrom, r_strRelWhere, v_intDBType, objField.Grid_ID, v_blnCrystal)
                End If
            Case "C"
                If objField.Parent_Tab_LinkID <> v_lngTableNumber Then GetGridRelation(objRefCommonDB, v_lngTableNumber, objField.Parent_Tab_LinkID, r_strFrom, r_strRelWhere, v_intDBType, 0, v_blnCrystal)
                GetComboRelation(objRefCommonDB, objField.Parent_Tab_LinkID, objField.Parent_Col_ID, objField.Tab_LinkID, objField.Col_ID, r_strFrom, r_strRelWhere, v_intDBType, strOverRide, v_blnCrystal)
                If Len(strOverRide) > 0 Then Return strOverRide
        End Select
        Return QBTableCol(objRefCommonDB, objField.Tab_LinkID, objField.Col_ID, v_intDBType, v_blnCrystal)
    End Function

    ''' <summary>
    ''' One filter row as SQL: the expression, the condition and the value written for the field's type
    ''' (an encrypted field compares the encrypted text). A date offset (CurrDatePlus) is today plus Value
    ''' years, months or days as DateType is "Y", "M" or else.
    ''' </summary>
    Private Function QBCondition(ByVal strExpr As String, ByVal objWhere As clsWhere, ByVal objField As clsQBField, ByVal v_intDBType As Integer) As String
        Dim varValue As Object = objWhere.Value
        Dim strValue As String
        Dim blnTrue As Boolean

        Select Case UCase(Trim(objWhere.Operation))
            Case "IS NULL"
                Return strExpr & " Is Null"
            Case "IS NOT NULL"
                Return strExpr & " Is Not Null"
        End Select
        If objWhere.CurrDatePlus Then varValue = DateAdd(IIf(objWhere.DateType = "Y", DateInterval.Year, IIf(objWhere.DateType = "M", DateInterval.Month, DateInterval.Day)), NC(varValue), Today)

        If CC(objField.Encrypt) = "Y" Then
            strValue = "'" & ApConv(xx_crypt(CC(varValue))) & "'"
        Else
            Select Case objWhere.FieldType
                Case "N"
                    strValue = NCSQL(varValue)
                Case "D"
                    strValue = SQLDate(v_intDBType, CDate(varValue))
                Case "B"
                    blnTrue = InStr("|Y|TRUE|1|-1|", "|" & UCase(CC(varValue)) & "|") > 0
                    If objWhere.CheckType = "Y" Then
                        strValue = IIf(blnTrue, IIf(v_intDBType = 0, "-1", "1"), "0")
                    Else
                        strValue = IIf(blnTrue, "'Y'", "'N'")
                    End If
                Case Else
                    strValue = "'" & ApConv(CC(varValue)) & "'"
            End Select
        End If
        Return strExpr & " " & objWhere.Operation & " " & strValue
    End Function

    ''' <summary>
    ''' Jet reads # in a Like pattern as "any digit": for an Access file (.mdb) each # inside a Like
    ''' literal is bracketed so it matches itself. Other databases get the SQL unchanged.
    ''' </summary>
    Public Function ModifySQLForMDB(ByVal v_strDatabaseName As String, ByVal v_strSQL As String) As String
        If LCase(Right(Trim(CC(v_strDatabaseName)), 4)) <> ".mdb" Then Return v_strSQL
        Return System.Text.RegularExpressions.Regex.Replace(v_strSQL, "(?i)(Like\s+')([^']*)'", Function(m) m.Groups(1).Value & m.Groups(2).Value.Replace("#", "[#]") & "'")
    End Function

    ''' <summary>
    ''' Loads the QBProperties row v_lngQBProp_RowID of the screen; with no such row (0 for a new query)
    ''' the set gets one new row: no heading, Letter ("L") paper, Portrait ("P").
    ''' </summary>
    Public Sub LoadProperties(ByVal objQBCommonDB As clsCommonDBLayer, ByRef r_arsQBProperties As Arrayset, ByVal v_lngQBProp_RowID As Long, ByVal v_lngTableNumber As Long)
        objQBCommonDB.OpenArraySet("SELECT * FROM QBProperties WHERE ScreenNum = ? AND RowID = ?", r_arsQBProperties, v_lngTableNumber, v_lngQBProp_RowID)
        If r_arsQBProperties.IsEmptySet And r_arsQBProperties.Fields.Count > 0 Then
            r_arsQBProperties.AddNew()
            r_arsQBProperties("RowID").Value = 0
            r_arsQBProperties("Heading").Value = ""
            r_arsQBProperties("PageSize").Value = "L"
            r_arsQBProperties("PageOrient").Value = "P"
        End If
    End Sub

    ''' <summary>
    ''' Saves the query's QBProperties row under the name cKey (a new row when r_lngQBProp_RowID is 0
    ''' and no query of the screen has that name; r_lngQBProp_RowID then comes back as its RowID) and
    ''' replaces its QBSelect rows with colSelect.
    ''' </summary>
    Public Sub SaveSelect(ByVal objQBCommonDB As clsCommonDBLayer, ByVal v_intDBType As Integer, ByVal r_arsQBProperties As Arrayset, ByVal objQBFields As Collection, ByVal colSelect As Collection, ByVal cKey As String, ByRef r_lngQBProp_RowID As Long, ByVal v_lngTableNumber As Long, ByVal v_strFlags As String, ByVal v_blnSearchOnly As Boolean)
        Dim arsRow As Arrayset = Nothing
        Dim strType As String = IIf(v_blnSearchOnly, "S", "N")
        Dim objSelect As clsSelect
        Dim objField As clsQBField

        If r_lngQBProp_RowID = 0 Then
            objQBCommonDB.OpenArraySet("SELECT Max(RowID) AS RowID FROM QBProperties WHERE ScreenNum = ? AND QueryID = ? AND QueryType = ?", arsRow, v_lngTableNumber, CC(cKey), strType)
            r_lngQBProp_RowID = NC(arsRow("RowID").Value)
        End If
        If r_lngQBProp_RowID = 0 Then
            objQBCommonDB.ExecuteSQL("INSERT INTO QBProperties (QueryID, ScreenNum, QBTemp, QueryType) VALUES (?, ?, 0, ?)", CC(cKey), v_lngTableNumber, strType)
            objQBCommonDB.OpenArraySet("SELECT Max(RowID) AS RowID FROM QBProperties WHERE ScreenNum = ? AND QueryID = ?", arsRow, v_lngTableNumber, CC(cKey))
            r_lngQBProp_RowID = NC(arsRow("RowID").Value)
        End If
        objQBCommonDB.ExecuteSQL("UPDATE QBProperties SET QueryID = ?, Heading = ?, PageSize = ?, PageOrient = ? WHERE RowID = ?", CC(cKey), CC(r_arsQBProperties("Heading").Value), CC(r_arsQBProperties("PageSize").Value), CC(r_arsQBProperties("PageOrient").Value), r_lngQBProp_RowID)

        objQBCommonDB.ExecuteSQL("DELETE FROM QBSelect WHERE QBProperties_RowID = ?", r_lngQBProp_RowID)
        For Each objSelect In colSelect
            objField = objQBFields(objSelect.FieldID)
            objQBCommonDB.ExecuteSQL("INSERT INTO QBSelect (ScreenNum, QBProperties_RowID, QueryType, Tab_LinkID, Col_ID, FieldType, FieldFormat, Title, FieldName, QBSize, QBSort, QBAggregate, NumChars, FmtIntDigits, FmtDecDigits, LeadingZeros, FieldOrder, Parent_Tab_LinkID, Parent_Col_ID, ParentGrid_Tab_LinkID, ParentGrid_Col_ID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                v_lngTableNumber, r_lngQBProp_RowID, strType, objField.Tab_LinkID, objField.Col_ID, CC(objSelect.m_strFieldType), CC(objSelect.FieldFormat),
                CC(objSelect.Title), CC(objSelect.FieldName), objSelect.Size, CC(objSelect.Sort), CC(objSelect.Aggregate), objSelect.NumChars,
                objSelect.FmtIntDigits, objSelect.FmtDecDigits, IIf(objSelect.LeadingZeros, 1, 0), objSelect.FieldOrder,
                objField.Parent_Tab_LinkID, objField.Parent_Col_ID, objField.ParentGrid_Tab_LinkID, objField.ParentGrid_Col_ID)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the QBWhere rows of the saved query r_lngQBProp_RowID with colWhere.
    ''' </summary>
    Public Sub SaveWhere(ByVal objQBCommonDB As clsCommonDBLayer, ByVal v_intDBType As Integer, ByVal objQBFields As Collection, ByVal colWhere As Collection, ByRef r_lngQBProp_RowID As Long, ByVal v_lngTableNumber As Long, ByVal v_blnSearchOnly As Boolean)
        Dim objWhere As clsWhere
        Dim objField As clsQBField
        Dim strValue As String
        Dim i As Integer

        objQBCommonDB.ExecuteSQL("DELETE FROM QBWhere WHERE QBProperties_RowID = ?", r_lngQBProp_RowID)
        For i = 1 To colWhere.Count
            objWhere = colWhere(i)
            objField = objQBFields(objWhere.FieldID)
            strValue = CC(objWhere.Value)
            If objWhere.FieldType = "D" And Not objWhere.CurrDatePlus And IsDate(objWhere.Value) Then strValue = Format(CDate(objWhere.Value), "yyyy-MM-dd")
            objQBCommonDB.ExecuteSQL("INSERT INTO QBWhere (ScreenNum, QBProperties_RowID, QueryType, Tab_LinkID, Col_ID, Parent_Tab_LinkID, Parent_Col_ID, ParentGrid_Tab_LinkID, ParentGrid_Col_ID, FieldType, FieldName, QBOperation, QBOperator, QBValue, BeginGroup, EndGroup, CheckType, CurrDatePlus, DateType, FieldOrder) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                v_lngTableNumber, r_lngQBProp_RowID, IIf(v_blnSearchOnly, "S", "N"), objField.Tab_LinkID, objField.Col_ID, objField.Parent_Tab_LinkID, objField.Parent_Col_ID,
                objField.ParentGrid_Tab_LinkID, objField.ParentGrid_Col_ID, CC(objWhere.m_strFieldType), CC(objWhere.FieldName), CC(objWhere.Operation),
                CC(objWhere.Operator_), strValue, IIf(objWhere.BeginGroup, 1, 0), IIf(objWhere.EndGroup, 1, 0), CC(objWhere.CheckType),
                IIf(objWhere.CurrDatePlus, 1, 0), CC(objWhere.DateType), i)
        Next i
    End Sub

    ''' <summary>
    ''' Refills colWhere with the QBWhere rows of the saved query, in their order; like RestSelect, rows
    ''' whose field is no longer in r_objQBFields are dropped and a failed read leaves colWhere alone.
    ''' </summary>
    Public Sub RestWhere(ByVal objQBCommonDB As clsCommonDBLayer, ByVal r_objQBFields As Collection, ByVal r_colWhere As Collection, ByVal v_lngQBProp_RowID As Long, ByVal v_lngTableNumber As Long, ByVal v_blnSearchOnly As Boolean)
        Dim arsWhere As Object = Nothing
        Dim objWhere As clsWhere
        Dim intField As Integer
        Dim i As Integer

        If Not objQBCommonDB.OpenSQL("SELECT Tab_LinkID, Col_ID, Parent_Tab_LinkID, Parent_Col_ID, ParentGrid_Tab_LinkID, ParentGrid_Col_ID, FieldType, FieldName, QBOperation, QBOperator, QBValue, BeginGroup, EndGroup, CheckType, CurrDatePlus, DateType " _
            & "FROM QBWhere WHERE ScreenNum = ? AND QBProperties_RowID = ? AND QueryType " & IIf(v_blnSearchOnly, "=", "<>") & " 'S' ORDER BY FieldOrder", arsWhere, Nothing, False, New Object() {v_lngTableNumber, v_lngQBProp_RowID}) Then Exit Sub

        While r_colWhere.Count > 0
            r_colWhere.Remove(1)
        End While
        If IsNothing(arsWhere) Then Exit Sub

        For i = 0 To UBound(arsWhere, 1)
            intField = GetFieldID(r_objQBFields, arsWhere(i, 0), arsWhere(i, 1), NC(arsWhere(i, 2)), NC(arsWhere(i, 3)), NC(arsWhere(i, 4)), NC(arsWhere(i, 5)))
            If intField >= 0 Then
                objWhere = New clsWhere
                objWhere.FieldID = intField
                objWhere.FieldType = CC(arsWhere(i, 6))
                objWhere.FieldName = CC(arsWhere(i, 7))
                objWhere.Operation = CC(arsWhere(i, 8))
                objWhere.Operator_ = CC(arsWhere(i, 9))
                objWhere.Value = CC(arsWhere(i, 10))
                objWhere.BeginGroup = (NC(arsWhere(i, 11)) <> 0)
                objWhere.EndGroup = (NC(arsWhere(i, 12)) <> 0)
                objWhere.CheckType = IIf(CC(arsWhere(i, 13)) = "Y", "Y", "N")
                objWhere.CurrDatePlus = (NC(arsWhere(i, 14)) <> 0)
                objWhere.DateType = CC(arsWhere(i, 15))
                If objWhere.FieldType = "D" And Not objWhere.CurrDatePlus And IsDate(objWhere.Value) Then objWhere.Value = CDate(objWhere.Value)
                r_colWhere.Add(objWhere)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Deletes the saved query v_lngQBProp_RowID of the screen with its display and filter rows.
    ''' </summary>
    Public Sub RemoveQuery(ByVal objQBCommonDB As clsCommonDBLayer, ByVal v_lngTableNumber As Long, ByVal v_lngQBProp_RowID As Long)
        objQBCommonDB.ExecuteSQL("DELETE FROM QBSelect WHERE QBProperties_RowID = ?", v_lngQBProp_RowID)
        objQBCommonDB.ExecuteSQL("DELETE FROM QBWhere WHERE QBProperties_RowID = ?", v_lngQBProp_RowID)
        objQBCommonDB.ExecuteSQL("DELETE FROM QBProperties WHERE ScreenNum = ? AND RowID = ?", v_lngTableNumber, v_lngQBProp_RowID)
    End Sub

End Module
