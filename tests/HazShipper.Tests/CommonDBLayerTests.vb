''' <summary>
''' Arrayset and Field over rows laid out as OpenArraySet hands them to SetFields: (column, row), with (name, TypeCode, size) column definitions.
''' </summary>
Public Class CommonDBLayerTests

    ''' <summary>
    ''' Builds four columns (ID, Name, Qty, ShipDate) by three rows, indexed (column, row), with
    ''' every size 50. ID is 1 to 3, Qty is 1.5, 3.0 and 4.5, and Name is Row1, O'Neil, Row3.
    ''' ShipDate is set only on row 0, so rows 1 and 2 leave it Nothing.
    ''' </summary>
    Private Shared Function MakeSet() As Arrayset
        Dim arrDefs(3, 2) As Object
        Dim arrRows(3, 2) As Object
        Dim names() As String = {"ID", "Name", "Qty", "ShipDate"}
        Dim types() As Integer = {Field.FieldType.adInteger, Field.FieldType.adVarChar, Field.FieldType.adDouble, Field.FieldType.adDate}
        For i As Integer = 0 To 3
            arrDefs(i, 0) = names(i) : arrDefs(i, 1) = types(i) : arrDefs(i, 2) = 50
        Next
        For r As Integer = 0 To 2
            arrRows(0, r) = r + 1
            arrRows(1, r) = "Row" & (r + 1)
            arrRows(2, r) = (r + 1) * 1.5
        Next
        arrRows(1, 1) = "O'Neil"
        arrRows(3, 0) = #1/2/2024 3:04:05 AM#
        Dim ars As New Arrayset
        ars.SetFields(arrDefs, arrRows)
        Return ars
    End Function

    <Fact>
    Public Sub NavigationStopsAtBothEndsAndFieldsFollowTheRow()
        Dim ars As Arrayset = MakeSet()
        Assert.False(ars.IsEmptySet)
        ' ArrayCount is the upper bound of the row index, so three rows give 2, not 3.
        Assert.Equal(2L, ars.ArrayCount)
        ars.MoveFirst()
        Dim n As Integer = 0
        ' Each pass reads the current row, so ID must equal the 1-based pass number.
        While Not ars.EOF
            n += 1
            Assert.Equal(n, ars("ID").Value)
            ars.MoveNext()
        End While
        Assert.Equal(3, n)
        ' Stepping past the last row sets EOF but leaves AbsolutePosition on that row, 2.
        Assert.Equal(2L, ars.AbsolutePosition)
        ' From 2 the first two steps reach 1 and 0, and the third only sets BOF, so the position
        ' stays 0.
        ars.MovePrevious() : ars.MovePrevious() : ars.MovePrevious()
        Assert.True(ars.BOF)
        Assert.Equal(0L, ars.AbsolutePosition)
        ' Lands on row index 1, the O'Neil row.
        ars.Move(1, 0)
        Assert.Equal("O'Neil", ars("Name").Value)
        ' An index on Value reads that row, here row 2, without moving the current row.
        Assert.Equal("Row3", ars("Name").Value(2))
        ars.MoveLast()
        ' The last row holds Qty 3 × 1.5 = 4.5.
        Assert.Equal(4.5, ars("Qty").Value)
    End Sub

    <Fact>
    Public Sub FieldValuesKeepTheirOriginalAndGiveSqlLiterals()
        Dim ars As Arrayset = MakeSet()
        ars.Move(1, 0)
        ' Text is quoted and its apostrophe doubled, so O'Neil becomes 'O''Neil'.
        Assert.Equal("'O''Neil'", ars("Name").SQLValue)
        ars.MoveFirst()
        ' Dates come out quoted as year-month-day with a 24-hour time, so 3:04:05 AM gives
        ' 03:04:05.
        Assert.Equal("'2024-01-02 03:04:05'", ars("ShipDate").SQLValue)
        Assert.Equal("1.5", CStr(ars("Qty").SQLValue))
        ' Text that is not a number in a double field makes SQLValue the word Null, while
        ' OriginalValue still holds the 1.5 that SetFields loaded.
        ars("Qty").Value = "x"
        Assert.Equal("Null", ars("Qty").SQLValue)
        Assert.Equal(1.5, ars("Qty").OriginalValue)

        Dim empty As New Arrayset
        ' Definitions come one column per row here. Nothing for the rows gives a set with no rows,
        ' whose fields read as Nothing.
        empty.SetFields(New Object(,) {{"Qty", Field.FieldType.adDouble, 8}, {"Name", Field.FieldType.adVarChar, 8}}, Nothing)
        Assert.True(empty.IsEmptySet)
        Assert.Null(empty("Name").Value)
    End Sub

    <Fact>
    Public Sub SqlDateGivesEachDatabaseItsOwnLiteral()
        Dim d As Date = #12/31/2024#
        Dim t As Date = #11:05:09 PM#
        ' Access wraps the date in #, MySQL quotes it, and SQL Server goes through CONVERT. The
        ' time is added only when it is passed, and 11:05:09 PM is written as 23:05:09.
        Assert.Equal("#2024-12-31#", SQLDate(clsSystem.DBTypeType.DBAccess, d))
        Assert.Equal("#2024-12-31 23:05:09#", SQLDate(clsSystem.DBTypeType.DBAccess, d, t))
        Assert.StartsWith("TO_DATE('31-", SQLDate(clsSystem.DBTypeType.DBOracle, d, t))
        Assert.Equal("CONVERT(DateTime,'12/31/2024 23:05:09',101)", SQLDate(clsSystem.DBTypeType.DBSqlServer, d, t))
        Assert.Equal("'2024-12-31'", SQLDate(clsSystem.DBTypeType.DBMySQL, d))
        Assert.Equal("'2024-12-31 23:05:09'", SQLDate(clsSystem.DBTypeType.DBMySQL, d, t))
    End Sub

    <Fact>
    Public Sub ValueHelpersTurnNullsAndTextIntoSqlSafeValues()
        ' Blank or part-numeric text gives Null and numbers pass through. NC turns DBNull into 0
        ' and numeric text into a number, CC turns DBNull and Nothing into "", and WF brackets a
        ' field name for Access only.
        Assert.Equal("Null", NCSQL(""))
        Assert.Equal("Null", NCSQL("12a"))
        Assert.Equal(7.5, NCSQL(7.5))
        Assert.Equal(0.0, NC(DBNull.Value))
        Assert.Equal(3.0, NC("3"))
        Assert.Equal("", CC(DBNull.Value))
        Assert.Equal("", CC(Nothing))
        Assert.Equal("[Name]", WF("Name", clsSystem.DBTypeType.DBAccess))
        Assert.Equal("Name", WF("Name", clsSystem.DBTypeType.DBMySQL))
    End Sub

    <Fact>
    Public Sub DataSetReadsTheWorkOfThePendingTransaction()
        Dim objDB As clsCommonDBLayer = OpenDB("HazShipper")
        Dim ds As System.Data.DataSet = Nothing
        ' The insert and the query below share the open transaction, so the query must already see
        ' the uncommitted row.
        objDB.BeginTrans()
        Try
            objDB.ExecuteSQL("INSERT INTO Customers (CompanyID, CustomerID, LastName) VALUES ('T092', '1', 'Pending')")
            ' The ? placeholder takes the trailing argument, T092.
            Assert.True(objDB.OpenDataSet("SELECT LastName FROM Customers WHERE CompanyID = ?", ds, "Customers", "T092"))
            Assert.Equal("Pending", ds.Tables("Customers").Rows(0)(0))
            ' A failed statement is not retried outside the transaction; it rolls the transaction
            ' back, and the caller's RollBack then has nothing left to do.
            objDB.Silent = True
            Assert.False(objDB.ExecuteSQL("INSERT INTO NoSuchTable VALUES (1)"))
        Finally
            objDB.RollBack()
        End Try
        ' After RollBack the pending row is gone, so the read gives Nothing.
        Assert.Null(ReadValue(objDB, "SELECT LastName FROM Customers WHERE CompanyID = 'T092'"))
        objDB.BeginTrans()
        ' A failing query inside a transaction returns False, and the RollBack after it must still
        ' work.
        Assert.False(objDB.OpenSQL("SELECT * FROM NoSuchTable", Nothing))
        objDB.RollBack()
    End Sub

    <Fact>
    Public Sub RowWindowAndMaxRecordsGiveTheRowsAskedForOnEveryCall()
        Dim objDB As clsCommonDBLayer = OpenDB("HazShipper")
        Dim arrRows As Object = Nothing
        ' The recursive query yields 1 to 500 in order, so the row at 1-based position n holds n.
        Dim strSQL As String = "WITH RECURSIVE n (i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 500) SELECT i FROM n ORDER BY i"
        objDB.MaxRecords = 100
        Assert.True(objDB.OpenSQL(strSQL, arrRows))
        ' Here the rows come as (row, column), the other way round from an Arrayset. MaxRecords
        ' 100 gives rows 0 to 99.
        Assert.Equal(99, UBound(arrRows, 1))
        ' MinRowToRetrieve is 1-based: rows 200 to 299, on each call.
        objDB.MinRowToRetrieve = 200
        ' The second pass shows the window is applied again on a repeated call, not only on the
        ' first.
        For intCall As Integer = 1 To 2
            Assert.True(objDB.OpenSQL(strSQL, arrRows))
            Assert.Equal(200, CInt(arrRows(0, 0)))
            Assert.Equal(299, CInt(arrRows(99, 0)))
        Next
        ' With no record limit, a window of 0 to 499 gives 499 rows, so the upper bound is 498.
        objDB.MaxRecords = 0 : objDB.MinRowToRetrieve = 0 : objDB.MaxRowToRetrieve = 499
        Assert.True(objDB.OpenSQL(strSQL, arrRows))
        Assert.Equal(498, UBound(arrRows, 1))
    End Sub

End Class
