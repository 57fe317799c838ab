' Loads the Properties table, ordered by PropertyOrder then RowID, into an Arrayset passed back by
' reference, and returns the zero-based index of the row whose RowID matches the request. In web
' mode the set is cached in the application state and reused unless a reload is requested. Windows
' callers query the database every time.
Imports CommonDBLayer

Module CommonSystem
	Public Function GetPropertyArraySet(ByRef Sys As clsSystem, _
			ByRef r_arsProperties As Arrayset, _
			Optional ByVal v_lngRowID As Long = 0, _
			Optional ByVal v_blnWindowsApplication As Boolean = False, _
			Optional ByVal v_blnReload As Boolean = False, _
			Optional ByVal v_strPropertyMDB As String = "", _
			Optional ByVal v_strPropertyMDBPassword As String = "") As Integer

		Dim nRecordNo As Integer = -1   'Set to -1, so we can tell if we have found the correct record or not
		Dim lcount As Long
		Dim objPropertyDB As clsCommonDBLayer
		Dim strSQL As String

		' A cache hit skips the query and jumps straight to the row search, so only v_blnReload
		' shows table changes in web mode.
		If Not v_blnWindowsApplication Then
			If Not IsNothing(Sys.WebParent.Application("arsProperties")) AndAlso Not v_blnReload Then
				r_arsProperties = CType(Sys.WebParent.Application("arsProperties"), Arrayset)
				GoTo [Resume]
			End If
		End If
		objPropertyDB = New clsCommonDBLayer
		objPropertyDB.ConnectionType = clsCommonDBLayer.ConnectionTypeType.OLEDB
		objPropertyDB.Provider = "SQLOLEDB"
		objPropertyDB.OLEDBUserID = "sa"
		objPropertyDB.OLEDBPassword = "YOUR_DB_PASSWORD"
		objPropertyDB.OLEDBConnect = "DATABASE=HazProperty;SERVER=" & Sys("DataPathSQL") & ";TRUSTED_CONNECTION=No;Connect Timeout=600;"
		objPropertyDB.DefNullBoolean = False
		objPropertyDB.DefNullNumeric = 0
		objPropertyDB.DefNullString = ""

		strSQL = "SELECT * FROM Properties ORDER BY PropertyOrder, RowID"
		If objPropertyDB.OpenArraySet(strSQL, r_arsProperties) Then
			' Empty results are not cached, so the next web call queries again.
			If Not r_arsProperties.IsEmptySet Then
				If Not v_blnWindowsApplication Then
					Sys.WebParent.Application("arsProperties") = CType(r_arsProperties, Arrayset)
				End If

			End If
		End If
		objPropertyDB.CloseConnection()

[Resume]:

		' Returns -1 when no row matches or when v_lngRowID is zero or negative.
		If v_lngRowID > 0 Then
			For lcount = 0 To r_arsProperties.ArrayCount
				If r_arsProperties.DefField("RowID").Value(lcount) = v_lngRowID Then
					nRecordNo = CInt(lcount)
					Exit For
				End If
			Next
		End If
		Return nRecordNo
	End Function

End Module
