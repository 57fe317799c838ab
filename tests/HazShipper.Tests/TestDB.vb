''' <summary>
''' What the database tests share: a connection to an ODBC data source (HazShipper or HAZMAT) that reads database
''' nulls as 0 and "", and the first column of a query's first row (Nothing where it returns none).
''' </summary>
Friend Module TestDB

    Friend Function OpenDB(ByVal v_strDSN As String) As clsCommonDBLayer
        Return New clsCommonDBLayer With {.ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork, .ODBCDSName = v_strDSN, .DefNullNumeric = 0, .DefNullString = ""}
    End Function

    Friend Function ReadValue(ByVal objDB As clsCommonDBLayer, ByVal v_strSQL As String) As Object
        Dim rs As Arrayset = Nothing
        If objDB.OpenArraySet(v_strSQL, rs) AndAlso Not rs.IsEmptySet Then Return rs.DefField(1).Value(-1)
        Return Nothing
    End Function

End Module
