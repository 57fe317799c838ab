''' <summary>
''' Looks up a saved query-builder query and turns it into SQL text, with the other two methods
''' passing straight through to CommonQuery. QBSQLString builds the field list from objRefCommonDB,
''' finds the query's RowID in QBProperties through objCommonDB, restores that query's select and
''' where collections, and then hands everything to CommonQuery.BuildSQLString. The FROM and WHERE
''' parts come back through the ByRef r_strFrom and r_strWhere, alongside the full SQL returned.
''' </summary>
Public Class clsCommonQuery
    Public Function QBSQLString(ByVal v_intDBType As Integer, ByRef objCommonDB As CommonDBLayer.clsCommonDBLayer, ByRef objRefCommonDB As CommonDBLayer.clsCommonDBLayer, ByVal v_lngTableNumber As Long, ByVal v_strQueryID As String, ByVal v_intLevelType As CommonQuery.LevelType, ByRef r_strFrom As String, ByRef r_strWhere As String, Optional ByVal v_blnCrystalFormat As Boolean = False, Optional ByVal v_strCustomHiddenFlags As String = "", Optional ByVal r_blnUseWhereForJoins As Boolean = True) As String
        Dim objColSelect As New Collection
        Dim objColWhere As New Collection
        Dim arrQuery As CommonDBLayer.Arrayset = Nothing
        Dim v_lngQueryID As Long
        Dim strSQL As String
        Dim objQBFields As Collection
        Dim v_strQueryIDString As String

        QBSQLString = ""

        ' The field list is built first because RestSelect, RestWhere and BuildSQLString all take
        ' it.
        objQBFields = CommonQuery.BuildQBFields(objRefCommonDB, v_lngTableNumber, Nothing, False, v_intLevelType, True, True, v_blnCrystalFormat, v_strCustomHiddenFlags)

        v_strQueryIDString = "SELECT RowId FROM QBProperties WHERE ScreenNum = " & v_lngTableNumber.ToString
        ' A numeric ID is matched as a row key, and anything else as a query name: "12" gives "AND
        ' RowID = 12", while "Sales" gives "AND QueryID = 'Sales'" after passing through
        ' Utility.ApConv.
        If IsNumeric(v_strQueryID) Then
            v_strQueryIDString = v_strQueryIDString & " AND RowID = " & v_strQueryID
        Else
            v_strQueryIDString = v_strQueryIDString & " AND QueryID = '" & Utility.ApConv(v_strQueryID) & "'"
        End If

        ' An early exit here (no such query) leaves the result as the "" set above.
        If objCommonDB.OpenArraySet(v_strQueryIDString, arrQuery) = False OrElse arrQuery.IsEmptySet Then Exit Function

        ' The RowID read here is the key that both restore calls below use to load the saved
        ' columns and conditions.
        v_lngQueryID = CLng(arrQuery.DefField("RowID").Value(-1))

        ' These two calls fill objColSelect and objColWhere, which are empty until now.
        CommonQuery.RestSelect(objCommonDB, v_intDBType, objQBFields, objColSelect, v_lngQueryID, v_lngTableNumber, True)
        CommonQuery.RestWhere(objCommonDB, objQBFields, objColWhere, v_lngQueryID, v_lngTableNumber, True)

        ' The count-SQL and system row ID arguments are left at their defaults, so only the main
        ' SQL and the FROM and WHERE parts are produced.
        strSQL = CommonQuery.BuildSQLString(v_intDBType, objRefCommonDB, v_lngTableNumber, objColSelect, objColWhere, objQBFields, , r_strFrom, r_strWhere, v_blnCrystalFormat, , r_blnUseWhereForJoins)

        QBSQLString = strSQL
    End Function
    ''' <summary>
    ''' Passes every argument to CommonQuery.BuildSQLString unchanged, including the ByRef outputs,
    ''' so callers receive the count SQL and row ID as well.
    ''' </summary>
    Public Function BuildSQLStr(v_intDBType As Integer, objRefCommonDB As CommonDBLayer.clsCommonDBLayer, v_lngTableNumber As Long, colSelect As Collection, colWhere As Collection, objQBFields As Collection, Optional ByRef r_strSQLCount As String = "", Optional ByRef r_strFrom As String = "", Optional ByRef r_strWhere As String = "", Optional v_blnCrystalReportsFormatted As Boolean = False, Optional ByRef strSysRowID As String = "", Optional r_blnUseWhereForJoins As Boolean = True) As String
        Return CommonQuery.BuildSQLString(v_intDBType, objRefCommonDB, v_lngTableNumber, colSelect, colWhere, objQBFields, r_strSQLCount, r_strFrom, r_strWhere, v_blnCrystalReportsFormatted, strSysRowID, r_blnUseWhereForJoins)
    End Function
    ''' <summary>
    ''' Passes the table link and column keys, with the parent and parent-grid pairs, to
    ''' CommonQuery.GetFieldID and returns its result.
    ''' </summary>
    Public Function GetFldID(ByRef objQBFields As Collection, v_lngTab_LinkID As Long, v_lngCol_ID As Long, v_lngParent_Tab_LinkID As Long, v_lngParent_Col_ID As Long, Optional ParentGrid_Tab_LinkID As Long = 0, Optional ParentGrid_Col_ID As Long = 0) As Integer
        Return CommonQuery.GetFieldID(objQBFields, v_lngTab_LinkID, v_lngCol_ID, v_lngParent_Tab_LinkID, v_lngParent_Col_ID, ParentGrid_Tab_LinkID, ParentGrid_Col_ID)
    End Function
End Class
