' Turns numeric keys into repeated-letter codes and back, and builds SQL join and filter fragments
' from the reference tables RefGrids, RefGridsLink, RefCombo, RefParent and RefColumn. The grid
' and combo routines read those link definitions through the supplied clsCommonDBLayer, format
' each name with Wf and hand each table and column pair to Add2Joins, which extends the caller's
' strFrom and strRelWhere strings passed ByRef. Several calls can therefore build up one FROM and
' WHERE between them. RestSelect reloads a saved filter's select columns from QBSelect and uses
' GetFieldID to tie each one to its position in the caller's field collection.
Imports CommonDBLayer
Imports IxvaRio.clsLookupBuilder


Partial Public Module CommonQuery

  Public Function ConvertKey(lngKey As Long) As String

    '----------------------------------------------------------------------------
    ' Purpose  : Converts Long number into Printable Char ('A', 'B', or 'AA')
    '----------------------------------------------------------------------------
    Dim intLoop As Integer
    Dim intIntQ As Integer
    Dim intMod As Integer

    ' The letter is chosen by (key - 1) Mod 26 and the repeat count by the whole quotient, so keys
    ' start at 1: key 1 gives "A", 26 gives "Z", 27 gives "AA" and 28 gives "BB".
    intMod = ((lngKey - 1) Mod 26) + 1
    intIntQ = Int((lngKey - 1) / 26)

    ConvertKey = Chr(64 + intMod)
    ' The loop adds intIntQ more copies of the same letter, so a code is always one letter
    ' repeated, never a mix such as "AB".
    For intLoop = 1 To intIntQ
      ConvertKey = ConvertKey & Chr(64 + intMod)
    Next intLoop

  End Function

  ''' <summary>
  ''' Reverses ConvertKey by reading only the first letter and the length, so "BB" and "BZ" both
  ''' give the same number.
  ''' </summary>
  Public Function UnConvertKey(strKey As String) As Long

    '----------------------------------------------------------------------------
    ' Purpose  : converts a printable key into a Long number
    '----------------------------------------------------------------------------
    Dim intLen As Integer
    Dim lngMod As Long

    intLen = Len(strKey) - 1

    ' An empty key reaches Asc with an empty string, which raises an error.
    lngMod = Asc(Left$(strKey, 1)) - 64

    ' For "BB": lngMod = 66 - 64 = 2 and intLen = 1, so the result is 2 + 1 * 26 = 28, which
    ' matches ConvertKey(28).
    UnConvertKey = lngMod + intLen * 26

  End Function


  ''' <summary>
  ''' Joins table v_lngTableNumber to v_lngChildTableNumber through the column pairs stored for
  ''' their grid links. It also appends one equality per pair to r_strWhere and wraps the result as
  ''' the start of an EXISTS subquery. v_lngGrid_ID narrows the lookup to one grid when it is above
  ''' zero.
  ''' </summary>
  Private Sub GetGridRelation(ByRef objRefCommonDB As clsCommonDBLayer, v_lngTableNumber As Long, v_lngChildTableNumber As Long, ByRef strFrom As String _
    , ByRef strRelWhere As String, v_intDBType As Integer, v_lngGrid_ID As Long, _
    Optional v_blnCrystalReportsFormatted As Boolean = False, Optional ByRef r_strWhere As String = "", _
    Optional v_lngAliasGrid_ID As Long = 0, Optional ByRef r_strOverRideField As String = "")

    Dim arsParentCopy As Arrayset = Nothing
    Dim arsChild As Arrayset = Nothing
    Dim strParentTableName As String = ""
    Dim strChildTableName As String
    Dim strParentFieldName As String
    Dim strChildFieldName As String
    Dim strSQL As String
    Dim strAlias As String

    ' if v_lngGrid_ID then restrict to this grid

    strSQL = "SELECT RefParent.TableName, RefColumn.CName" _
      & " FROM RefGrids, RefGridsLink, RefColumn, RefParent" _
      & " WHERE " & IIf(v_lngGrid_ID > 0, "RefGrids.Grid_ID = " & v_lngGrid_ID & " AND ", "") _
      & "RefGrids.Tab_LinkID = " & v_lngTableNumber & " AND RefGrids.Child_Tab_LinkID = " & v_lngChildTableNumber & " AND " _
      & "RefGridsLink.Tab_LinkID = RefGrids.Tab_LinkID AND " _
      & "RefGridsLink.Grid_ID = RefGrids.Grid_ID AND " _
      & "RefColumn.Tab_LinkID = RefGrids.Tab_LinkID AND " _
      & "RefColumn.Col_ID = RefGridsLink.Col_ID AND " _
      & "RefParent.Tab_LinkID = RefColumn.Tab_LinkID " _
      & "GROUP BY RefParent.TableName, RefColumn.CName"

    ' This set holds, for each link, the column named by RefGridsLink.Col_ID on the table
    ' v_lngTableNumber.
    objRefCommonDB.OpenArraySet(strSQL, arsParentCopy)

    strSQL = "SELECT RefParent.TableName, RefColumn.CName" _
      & " FROM RefGrids, RefGridsLink, RefColumn, RefParent" _
      & " WHERE " & IIf(v_lngGrid_ID > 0, "RefGrids.Grid_ID = " & v_lngGrid_ID & " AND ", "") _
      & "RefGrids.Tab_LinkID = " & v_lngTableNumber & " AND RefGrids.Child_Tab_LinkID = " & v_lngChildTableNumber & " AND " _
      & "RefGridsLink.Tab_LinkID = RefGrids.Tab_LinkID AND " _
      & "RefGridsLink.Grid_ID = RefGrids.Grid_ID AND " _
      & "RefColumn.Tab_LinkID = RefGrids.Child_Tab_LinkID AND " _
      & "RefColumn.Col_ID = RefGridsLink.Child_Col_ID AND " _
      & "RefParent.Tab_LinkID = RefColumn.Tab_LinkID " _
      & "GROUP BY RefParent.TableName, RefColumn.CName"

    ' This set holds the matching column on the child table, named by RefGridsLink.Child_Col_ID.
    ' Both queries share the same filter and GROUP BY, so their rows are paired by position.
    objRefCommonDB.OpenArraySet(strSQL, arsChild)

    ' Pairs are used only when both sets report the same ArrayCount and the first is not negative;
    ' otherwise none of the ByRef strings change.
    If arsParentCopy.ArrayCount >= 0 And _
       arsParentCopy.ArrayCount = arsChild.ArrayCount Then

      While Not arsParentCopy.EOF
        ' Rows of arsParentCopy fill the strChild variables and rows of arsChild fill the
        ' strParent variables, and the later string building relies on that assignment.
        strChildTableName = Wf(arsParentCopy.DefField("TableName").Value, v_intDBType, v_blnCrystalReportsFormatted)
        strChildFieldName = Wf(arsParentCopy.DefField("CNAME").Value, v_intDBType, v_blnCrystalReportsFormatted)
        strParentTableName = Wf(arsChild.DefField("TableName").Value, v_intDBType, v_blnCrystalReportsFormatted)
        strParentFieldName = Wf(arsChild.DefField("CNAME").Value, v_intDBType, v_blnCrystalReportsFormatted)
        strAlias = ""
        If v_lngAliasGrid_ID > 0 Then
          ' The alias is the upper-cased child-set table name followed by the alias grid number,
          ' for example ORDERS with 5 giving ORDERS5.
          strAlias = Wf(UCase(arsChild.DefField("TableName").Value & v_lngAliasGrid_ID), v_intDBType, v_blnCrystalReportsFormatted)
          r_strOverRideField = strAlias
        End If

        Add2Joins(strChildTableName, strChildFieldName, strParentTableName, strParentFieldName, _
          strFrom, strRelWhere, v_intDBType, strAlias)

        If v_lngAliasGrid_ID > 0 Then
          ' After Add2Joins has run, r_strOverRideField is replaced by the plain table.field of
          ' the arsChild row, so it ends holding that value rather than the alias.
          r_strOverRideField = strParentTableName & "." & strParentFieldName
        End If

        If Not v_blnCrystalReportsFormatted Then
          ' r_strWhere is appended to rather than reset, so any text it already holds ends up
          ' inside the EXISTS. Each pair leaves a trailing " AND ".
          r_strWhere = r_strWhere & strParentTableName & "." & strParentFieldName _
                     & " = " & strChildTableName & "." & strChildFieldName & " AND "
        Else
          r_strWhere = r_strWhere & "{" & strParentTableName & "." & strParentFieldName _
                     & "} = {" & strChildTableName & "." & strChildFieldName & "} AND "
        End If

        arsParentCopy.MoveNext()
        arsChild.MoveNext()
      End While

      If Not v_blnCrystalReportsFormatted Then
        ' The subquery reads from the table name of the last pair. The clause is left ending in "
        ' AND " with its parenthesis still open.
        r_strWhere = "EXISTS (SELECT * FROM " & strParentTableName & " WHERE " & r_strWhere
      Else
        r_strWhere = "EXISTS (SELECT * FROM {" & strParentTableName & "} WHERE " & r_strWhere
      End If
    End If

  End Sub

  ''' <summary>
  ''' Adds joins for combo lookups defined on column v_lngCol_ID of table v_lngTableNumber. When the
  ''' lookup bound to the given child table and column is found, it returns that column as the field
  ''' to display instead of adding a join for it.
  ''' </summary>
  Private Sub GetComboRelation(ByRef objRefCommonDB As clsCommonDBLayer, v_lngTableNumber As Long,
      v_lngCol_ID As Long, v_lngChildTableNumber As Long, v_lngChildCol_ID As Long, ByRef strFrom As String,
      ByRef strRelWhere As String, v_intDBType As Integer, ByRef v_strOverRideField2Display As String,
      Optional v_blnCrystalReportsFormatted As Boolean = False)
    '----------------------------------------------------------------------------
    ' Purpose  : Add table relations based on combuval::selectsql relations.
    '            Really just a water-downed version of clsSQLSelect::GetDrivingTables
    '----------------------------------------------------------------------------
    Dim arsCombo As Arrayset = Nothing
    Dim arsParent As Arrayset = Nothing
    Dim strSQL As String
    Dim v_lngAddColID As Long

    strSQL = "SELECT RefParent.TableName, RefColumn.CName, RefParent.DefWhereClause," _
        & " RefCombo.Combo_Tab_LinkID, RefCombo.Combo_Col_ID, RefCombo.Add_Col_ID, RefCombo.Col2Bind" _
        & " FROM RefCombo, RefParent, RefColumn" _
        & " WHERE RefCombo.Tab_LinkID = " & v_lngTableNumber _
        & " AND RefCombo.Col_ID = " & v_lngCol_ID _
        & " AND RefParent.Tab_LinkID = RefCombo.Combo_Tab_LinkID" _
        & " AND RefColumn.Tab_LinkID = RefParent.Tab_LinkID" _
        & " AND RefColumn.Col_ID = RefCombo.Combo_Col_ID" _
        & " ORDER BY RefCombo.Col2Bind DESC"

    ' Sorting Col2Bind in descending order puts rows marked 'Y' ahead of rows holding lower
    ' values.
    objRefCommonDB.OpenArraySet(strSQL, arsCombo)

    If Not arsCombo.IsEmptySet Then
      ' A non-empty set with ArrayCount 0 has a single row, and that row is treated as bound even
      ' when its stored Col2Bind is not 'Y'.
      If arsCombo.ArrayCount = 0 And arsCombo.DefField("Col2Bind").Value <> "Y" Then
        arsCombo.DefField("Col2Bind").Value = "Y"
      End If

      ' Reading and writing DefField above happens at the current row, so the set is rewound
      ' before the loop.
      arsCombo.MoveFirst()

      While Not arsCombo.EOF
        ' A bound row joins on the combo column itself. Otherwise Add_Col_ID supplies the column,
        ' and a value of 0 or less skips the row.
        If arsCombo.DefField("Col2Bind").Value = "Y" Then
          v_lngAddColID = v_lngCol_ID
        ElseIf arsCombo.DefField("Add_Col_ID").Value > 0 Then
          v_lngAddColID = arsCombo.DefField("Add_Col_ID").Value
        Else
          v_lngAddColID = 0
        End If

        If v_lngAddColID > 0 Then
          strSQL = "SELECT RefParent.TableName, RefColumn.CName" _
              & " FROM RefParent, RefColumn" _
              & " WHERE RefParent.Tab_LinkID = " & v_lngTableNumber _
              & " AND RefColumn.Tab_LinkID = RefParent.Tab_LinkID" _
              & " AND RefColumn.Col_ID = " & v_lngAddColID

          objRefCommonDB.OpenArraySet(strSQL, arsParent)

          If Not arsParent.IsEmptySet Then

            ' A bound row that points at the requested child column ends the loop, so later combo
            ' rows add no joins.
            If arsCombo.DefField("Combo_Tab_LinkID").Value = v_lngChildTableNumber _
                And arsCombo.DefField("Combo_Col_ID").Value = v_lngChildCol_ID _
                And arsCombo.DefField("Col2Bind").Value = "Y" Then
              v_strOverRideField2Display = Wf(UCase(arsParent.DefField("TableName").Value), v_intDBType, v_blnCrystalReportsFormatted) & "." _
                                           & Wf(UCase(arsParent.DefField("CNAME").Value), v_intDBType, v_blnCrystalReportsFormatted)
              Exit While
            Else

              ' The column on v_lngTableNumber is joined to the combo table's column, with the
              ' combo table passed in the parent position.
              Add2Joins(Wf(arsParent.DefField("TableName").Value, v_intDBType, v_blnCrystalReportsFormatted), _
                Wf(arsParent.DefField("CNAME").Value, v_intDBType, v_blnCrystalReportsFormatted), _
                Wf(arsCombo.DefField("TableName").Value, v_intDBType, v_blnCrystalReportsFormatted), _
                Wf(arsCombo.DefField("CNAME").Value, v_intDBType, v_blnCrystalReportsFormatted), _
                strFrom, strRelWhere, v_intDBType)

              If Len(Trim(arsCombo.DefField("DefWhereClause").Value)) > 0 Then
                ' The InStr check stops the same default WHERE text from being appended twice.
                If InStr(strRelWhere, arsCombo.DefField("DefWhereClause").Value) = 0 Then
                  strRelWhere = strRelWhere & arsCombo.DefField("DefWhereClause").Value & " AND "
                End If
              End If

            End If
          End If

        End If

        arsCombo.MoveNext()
      End While

    End If

  End Sub

  ''' <summary>
  ''' Searches from item 1 onward and returns the 1-based position of the first field whose six IDs
  ''' all match, or -1 when none matches or the collection is empty.
  ''' </summary>
  Public Function GetFieldID(ByRef r_objQBFields As Collection, v_lngTab_LinkID As Long, _
                             v_lngCol_ID As Long, v_lngParent_Tab_LinkID As Long, v_lngParent_Col_ID As Long, _
                             v_lngParentGrid_Tab_LinkID As Long, v_lngParentGrid_Col_ID As Long) As Integer
    '----------------------------------------------------------------------------
    ' Purpose  : Returns the index position of the supplied column in the
    '            column collection.
    '----------------------------------------------------------------------------
    Dim objQBField As clsQBField
    Dim lngCount As Integer

    GetFieldID = -1

    For lngCount = 1 To r_objQBFields.Count

      objQBField = r_objQBFields.Item(lngCount)

      If (objQBField.Tab_LinkID = v_lngTab_LinkID) And _
          (objQBField.Col_ID = v_lngCol_ID) And _
          ((NC(objQBField.Parent_Tab_LinkID)) = v_lngParent_Tab_LinkID) And _
          ((NC(objQBField.Parent_Col_ID)) = v_lngParent_Col_ID) And _
          ((NC(objQBField.ParentGrid_Tab_LinkID)) = v_lngParentGrid_Tab_LinkID) And _
          ((NC(objQBField.ParentGrid_Col_ID)) = v_lngParentGrid_Col_ID) Then
        GetFieldID = lngCount
        Exit Function
      End If
    Next lngCount

  End Function


  ''' <summary>
  ''' Clears r_colSelect and refills it in FieldOrder with one clsSelect per saved row that matches
  ''' a field in r_objQBFields. v_blnSearchOnly chooses between rows whose QueryType is 'S' and all
  ''' other rows.
  ''' </summary>
  Public Sub RestSelect(ByRef objQBCommonDB As clsCommonDBLayer, v_intDBType As Integer, ByRef r_objQBFields As Collection,
      ByRef r_colSelect As Collection, v_lngQBProp_RowID As Long, v_lngTableNumber As Long,
      v_blnSearchOnly As Boolean)

    '----------------------------------------------------------------------------
    ' Purpose  : Restores previously saved select statements from a saved filter
    '            (qb object). This function gets just the Selects so the user only
    '            has to fill in the values for each field as needed.
    '----------------------------------------------------------------------------
    Dim arsSelect As Object = Nothing
    Dim lngCount As Integer
    Dim intLoop As Integer
    Dim intField As Integer
    Dim clsSelect As clsSelect
    Dim strSQL As String

    ' Both branches build the same statement, so v_intDBType does not change the query.
    If v_intDBType = 0 Then
      strSQL = "Select Tab_LinkID, Col_ID, FieldType, FieldFormat, Title, FieldName, QBSize, " _
          & "QBSort, QBAggregate, NumChars, FmtIntDigits, FmtDecDigits, LeadingZeros, FieldOrder, " _
          & "Parent_Tab_LinkID, Parent_Col_ID, ParentGrid_Tab_LinkID, ParentGrid_Col_ID " _
          & "FROM QBSelect WHERE ScreenNum = " & v_lngTableNumber _
          & " AND QBProperties_RowID = " & v_lngQBProp_RowID _
          & " AND QueryType " & IIf(v_blnSearchOnly, "=", "<>") & " 'S' " _
          & "ORDER BY FieldOrder"
    Else
      strSQL = "Select Tab_LinkID, Col_ID, FieldType, FieldFormat, Title, FieldName, QBSize, " _
          & "QBSort, QBAggregate, NumChars, FmtIntDigits, FmtDecDigits, LeadingZeros, FieldOrder, " _
          & "Parent_Tab_LinkID, Parent_Col_ID, ParentGrid_Tab_LinkID, ParentGrid_Col_ID " _
          & "FROM QBSelect WHERE ScreenNum = " & v_lngTableNumber _
          & " AND QBProperties_RowID = " & v_lngQBProp_RowID _
          & " AND QueryType " & IIf(v_blnSearchOnly, "=", "<>") & " 'S' " _
          & "ORDER BY FieldOrder"
    End If

    ' When the query fails, the sub exits before clearing anything, so r_colSelect keeps its
    ' earlier contents.
    If Not objQBCommonDB.OpenSQL(strSQL, arsSelect, Nothing, False) Then
      Exit Sub
    End If

    lngCount = r_colSelect.Count

    ' Removing from the last index down keeps each remaining index valid while the collection
    ' shrinks.
    For intLoop = lngCount To 1 Step -1
      r_colSelect.Remove(intLoop)
    Next intLoop

    If Not IsNothing(arsSelect) Then
      ' arsSelect is used as a two-dimensional array with rows in the first dimension numbered
      ' from 0. Its column numbers follow the order of the SELECT list.
      lngCount = UBound(arsSelect, 1)

      For intLoop = 0 To lngCount
        clsSelect = New clsSelect

        ' Columns 0 and 1 are Tab_LinkID and Col_ID, and columns 14 to 17 are the parent and
        ' parent-grid IDs that GetFieldID compares.
        intField = GetFieldID(r_objQBFields, arsSelect(intLoop, 0), arsSelect(intLoop, 1), arsSelect(intLoop, 14), _
            arsSelect(intLoop, 15), NC(arsSelect(intLoop, 16)), NC(arsSelect(intLoop, 17)))
        ' A saved column with no matching field returns -1 and is dropped without notice. A match
        ' stores the 1-based position that GetFieldID returned.
        If intField >= 0 Then
          clsSelect.FieldID = intField
          clsSelect.FieldType = CC(arsSelect(intLoop, 2))
          clsSelect.FieldFormat = CC(arsSelect(intLoop, 3))
          ' Title is cut to 50 characters and FieldName to 100.
          clsSelect.Title = Left(CC(arsSelect(intLoop, 4)), 50)
          clsSelect.FieldName = Left(CC(arsSelect(intLoop, 5)), 100)
          clsSelect.Size = NC(arsSelect(intLoop, 6))
          clsSelect.Sort = CC(arsSelect(intLoop, 7))
          clsSelect.Aggregate = CC(arsSelect(intLoop, 8))
          clsSelect.NumChars = NC(arsSelect(intLoop, 9))
          clsSelect.FmtIntDigits = NC(arsSelect(intLoop, 10))
          clsSelect.FmtDecDigits = NC(arsSelect(intLoop, 11))
          ' Any stored value other than zero turns LeadingZeros on.
          clsSelect.LeadingZeros = (arsSelect(intLoop, 12) <> 0)
          clsSelect.FieldOrder = NC(arsSelect(intLoop, 13))

          r_colSelect.Add(clsSelect)

          clsSelect = Nothing
        End If
      Next intLoop

    End If

  End Sub

End Module
