Imports System.IO
Imports ValvoTo

''' <summary>
''' The query builder (011) on screen 91101 (table T011Cust) with a lookup on REGION (T011Region, 91102) and
''' a child grid of orders (T011Order, 91103), against the HazShipper DSN (MariaDB, type 3).
''' </summary>
Public Class ValvoToTests

    ''' <summary>
    ''' Returns a HazShipper connection with screens 91101 to 91103 freshly described and their
    ''' tables filled. The T011 tables are created only when missing and are then emptied, so runs
    ''' reuse them. CleanUp runs first so the Ref* inserts never meet rows from an earlier run. Each
    ''' statement is asserted with its SQL as the message, so a failing one names itself.
    ''' </summary>
    Private Shared Function OpenScreen() As clsCommonDBLayer
        Dim db As New clsCommonDBLayer
        db.ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork
        db.ODBCDSName = "HazShipper"
        CleanUp(db)
        ' Customers are 1 Ames N, 2 Baker S, 3 Cole N and 4 Dorn S. Orders are 150 and 20 for
        ' customer 2 and 50 for customer 4. REGION (91101 column 3) looks up CODE of 91102 through
        ' RefCombo, and the orders are a child grid of 91101 linked CUSTID to CUSTID through
        ' RefGrids and RefGridsLink.
        For Each strSQL In {
            "CREATE TABLE IF NOT EXISTS T011Cust (CUSTID INT, NAME VARCHAR(30), REGION VARCHAR(5))",
            "CREATE TABLE IF NOT EXISTS T011Region (CODE VARCHAR(5), DESCR VARCHAR(30))",
            "CREATE TABLE IF NOT EXISTS T011Order (CUSTID INT, AMOUNT INT)",
            "DELETE FROM T011Cust", "DELETE FROM T011Region", "DELETE FROM T011Order",
            "INSERT INTO T011Cust VALUES (1, 'Ames', 'N'), (2, 'Baker', 'S'), (3, 'Cole', 'N'), (4, 'Dorn', 'S')",
            "INSERT INTO T011Region VALUES ('N', 'North'), ('S', 'South')",
            "INSERT INTO T011Order VALUES (2, 150), (2, 20), (4, 50)",
            "INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference) VALUES (91101, 'T011Cust', 'Customers'), (91102, 'T011Region', 'Regions'), (91103, 'T011Order', 'Orders')",
            "INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CCombo, CType, Reference, QBField, Visible, Tab, TabIndex) VALUES " &
                "(91101, 1, 'Customer', 'CUSTID', 'Customer', 'N', 'N', 'N', NULL, 'Y', 0, 1), (91101, 2, 'Name', 'NAME', 'Name', 'N', 'C', 'N', NULL, 'Y', 0, 2), " &
                "(91101, 3, 'Region', 'REGION', 'Region', 'Y', 'C', 'N', NULL, 'Y', 0, 3), (91102, 1, 'Code', 'CODE', 'Code', 'N', 'C', 'N', NULL, 'Y', 0, 1), " &
                "(91102, 2, 'Region Name', 'DESCR', 'Region name', 'N', 'C', 'N', NULL, 'Y', 0, 2), (91103, 1, 'Customer', 'CUSTID', 'Customer', 'N', 'N', 'N', 'N', 'Y', 0, 1), " &
                "(91103, 2, 'Amount', 'AMOUNT', 'Amount', 'N', 'N', 'N', 'N', 'Y', 0, 2)",
            "INSERT INTO RefCombo (Tab_LinkID, Col_ID, Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID, Col2Bind, Combo_Ref) VALUES (91101, 3, 91102, 1, 0, 'Y', 1)",
            "INSERT INTO RefGrids (Tab_LinkID, Grid_ID, Child_Tab_LinkID) VALUES (91101, 1, 91103)",
            "INSERT INTO RefGridsLink (Tab_LinkID, Grid_ID, Col_ID, Child_Col_ID) VALUES (91101, 1, 1, 1)"}
            Assert.True(db.ExecuteSQL(strSQL), strSQL)
        Next
        Return db
    End Function

    ''' <summary>
    ''' Deletes the Ref* rows of the three screens by Tab_LinkID, the saved queries by ScreenNum
    ''' (QBProperties keys on that column instead), and the QBSelect and QBWhere rows of 91101. The
    ''' T011 tables are left for OpenScreen to empty.
    ''' </summary>
    Private Shared Sub CleanUp(ByVal db As clsCommonDBLayer)
        For Each strTable In {"RefParent", "RefColumn", "RefCombo", "RefGrids", "RefGridsLink", "QBProperties"}
            db.ExecuteSQL("DELETE FROM " & strTable & " WHERE " & IIf(strTable = "QBProperties", "ScreenNum", "Tab_LinkID") & " BETWEEN 91101 AND 91103")
        Next
        db.ExecuteSQL("DELETE FROM QBSelect WHERE ScreenNum = 91101")
        db.ExecuteSQL("DELETE FROM QBWhere WHERE ScreenNum = 91101")
    End Sub

    ''' <summary>
    ''' Looks a field up in the list that BuildQBFields made. lngTab and lngCol name the column;
    ''' lngParentTab and lngParentCol name the column it is reached through, as Region Name
    ''' (91102/2) is reached through REGION (91101/3). An id of 0 or less fails the test, naming the
    ''' tab and column.
    ''' </summary>
    Private Shared Function Field(ByVal objFields As Collection, ByVal lngTab As Long, ByVal lngCol As Long, Optional ByVal lngParentTab As Long = 0, Optional ByVal lngParentCol As Long = 0) As Integer
        Dim intID As Integer = CommonQuery.GetFieldID(objFields, lngTab, lngCol, lngParentTab, lngParentCol, 0, 0)
        Assert.True(intID > 0, "field " & lngTab & "/" & lngCol)
        Return intID
    End Function

    ''' <summary>
    ''' FieldName is set to the title; by default the column is unsorted (N), has no fixed width and
    ''' is of type C.
    ''' </summary>
    Private Shared Function NewSelect(ByVal intID As Integer, ByVal strTitle As String, Optional ByVal strSort As String = "N", Optional ByVal intNumChars As Integer = 0, Optional ByVal strType As String = "C") As clsSelect
        Return New clsSelect With {.FieldID = intID, .Title = strTitle, .FieldName = strTitle, .Sort = strSort, .NumChars = intNumChars, .FieldType = strType}
    End Function

    ''' <summary>
    ''' Operator_ is the word that joins this condition to the next one (empty on the last).
    ''' BeginGroup and EndGroup open and close a parenthesis around conditions, as the expected
    ''' WHERE texts below show.
    ''' </summary>
    Private Shared Function NewWhere(ByVal intID As Integer, ByVal strType As String, ByVal strOp As String, ByVal varValue As Object, Optional ByVal strLink As String = "", Optional ByVal blnBegin As Boolean = False, Optional ByVal blnEnd As Boolean = False) As clsWhere
        Return New clsWhere With {.FieldID = intID, .FieldType = strType, .FieldName = "F" & intID, .Operation = strOp, .Value = varValue, .Operator_ = strLink, .BeginGroup = blnBegin, .EndGroup = blnEnd}
    End Function

    ''' <summary>
    ''' Flattens a result to text: the cells of a row are joined by commas, each row ends with a
    ''' semicolon, and every cell passes through CC first. Two rows of two columns give, for
    ''' example, Baker,South;Ames,North;. A query with no rows leaves arr Nothing and gives an empty
    ''' string.
    ''' </summary>
    Private Shared Function Rows(ByVal db As clsCommonDBLayer, ByVal strSQL As String) As String
        Dim arr As Object = Nothing
        Dim strOut As String = ""
        Assert.True(db.OpenSQL(strSQL, arr), strSQL)
        If arr Is Nothing Then Return ""
        For i = 0 To UBound(arr, 1)
            For j = 0 To UBound(arr, 2)
                strOut = strOut & CC(arr(i, j)) & IIf(j < UBound(arr, 2), ",", ";")
            Next
        Next
        Return strOut
    End Function

    <Fact>
    Public Sub QuerySQLFollowsFieldsConditionsGroupsAndSort()
        Dim db = OpenScreen()
        Try
            ' The asserts in Field need ids for columns of 91102 and 91103 as well as of 91101, so
            ' the list must reach the lookup and the child grid.
            Dim objFields = CommonQuery.BuildQBFields(db, 91101, Nothing, False, CommonQuery.LevelType.All, True, True)
            Dim colSelect As New Collection, colWhere As New Collection
            colSelect.Add(NewSelect(Field(objFields, 91101, 2), "Name", "D"))
            colSelect.Add(NewSelect(Field(objFields, 91102, 2, 91101, 3), "Region"))
            ' Name <> 'Cole' AND (region name = 'North' OR an order over 100)
            colWhere.Add(NewWhere(Field(objFields, 91101, 2), "C", "<>", "Cole", "AND"))
            colWhere.Add(NewWhere(Field(objFields, 91102, 2, 91101, 3), "C", "=", "North", "OR", True))
            colWhere.Add(NewWhere(Field(objFields, 91103, 2), "N", ">", 100, "", False, True))

            ' strWhere goes in holding an extra condition, which comes back in brackets and ANDed
            ' in front; strCount and strFrom are filled by the call.
            Dim strCount As String = "", strFrom As String = "", strWhere As String = "CUSTID < 9"
            Dim strSQL = CommonQuery.BuildSQLString(3, db, 91101, colSelect, colWhere, objFields, strCount, strFrom, strWhere)
            ' Cole is out by name. Ames passes as North. Baker is South but has an order of 150.
            ' Dorn is South with only an order of 50, so Dorn is out. Sorting Name descending puts
            ' Baker before Ames, and the count query gives 2.
            Assert.Equal("Baker,South;Ames,North;", Rows(db, strSQL))
            Assert.Equal("2;", Rows(db, strCount))
            ' The lookup is joined as a LEFT JOIN, while the order condition becomes an EXISTS
            ' subquery on the child's CUSTID link.
            Assert.Contains("LEFT JOIN T011REGION", strFrom)
            Assert.StartsWith("(CUSTID < 9) AND ", strWhere)
            Assert.Contains("OR EXISTS (SELECT * FROM T011ORDER WHERE T011ORDER.CUSTID = T011Cust.CUSTID AND T011ORDER.AMOUNT > 100))", strWhere)

            ' The grid joined in FROM instead, a total per name, and a search with no display fields.
            colSelect.Remove(2)
            colSelect(1).Sort = "N"
            colSelect.Add(New clsSelect With {.FieldID = Field(objFields, 91103, 2), .Aggregate = "Sum", .Sort = "A"})
            ' Collection is 1-based and Remove shifts later items down, so 3 is removed before 2;
            ' the remaining condition is now the last one and loses its AND.
            colWhere.Remove(3) : colWhere.Remove(2) : colWhere(1).Operator_ = ""
            ' With the last argument False, the child grid is joined in FROM and the Sum is taken
            ' per name. Ames has no orders, so its sum is NULL (an empty cell) and sorts first
            ' ascending. Dorn follows with 50, then Baker with 150 + 20 = 170; Cole stays
            ' excluded.
            strSQL = CommonQuery.BuildSQLString(3, db, 91101, colSelect, colWhere, objFields, , , , , , False)
            Assert.Equal("Ames,;Dorn,50;Baker,170;", Rows(db, strSQL))
            strFrom = "" : strWhere = ""
            ' With no select fields only FROM and WHERE are filled, and with no lookup condition
            ' left no join is added.
            CommonQuery.BuildSQLString(3, db, 91101, New Collection, colWhere, objFields, , strFrom, strWhere)
            Assert.Equal("T011Cust", strFrom)
            Assert.Equal("(T011CUST.NAME <> 'Cole')", strWhere)
        Finally
            CleanUp(db)
        End Try
    End Sub

    <Fact>
    Public Sub SavedQueryOpensAgainAsSavedAndRunsAsNamedSearch()
        Dim db = OpenScreen()
        Try
            Dim objFields = CommonQuery.BuildQBFields(db, 91101, Nothing, False, CommonQuery.LevelType.All, True, True)
            Dim colSelect As New Collection, colWhere As New Collection
            ' The apostrophe in the title checks that the text survives saving and restoring.
            colSelect.Add(NewSelect(Field(objFields, 91101, 2), "Customer's name", "A", 12))
            ' One group spans both conditions: (CUSTID >= 2 AND region name Like 'So%').
            colWhere.Add(NewWhere(Field(objFields, 91101, 1), "N", ">=", 2, "AND", True))
            colWhere.Add(NewWhere(Field(objFields, 91102, 2, 91101, 3), "C", "Like", "So%", "", False, True))

            Dim arsProps As Arrayset = Nothing
            ' Loaded with row id 0, the properties come back with PageSize L; they are what
            ' SaveSelect stores with the query.
            CommonQuery.LoadProperties(db, arsProps, 0, 91101)
            Assert.Equal("L", CC(arsProps("PageSize").Value))
            Dim lngRowID As Long = 0
            ' lngRowID receives the id of the saved row, and SaveWhere uses it for the conditions.
            CommonQuery.SaveSelect(db, 3, arsProps, objFields, colSelect, "South 2+", lngRowID, 91101, "", True)
            CommonQuery.SaveWhere(db, 3, objFields, colWhere, lngRowID, 91101, True)
            Assert.True(lngRowID > 0)
            ' Saving again under the same name keeps the one row.
            Dim lngAgain As Long = 0
            ' Saved again under the same name from an id of 0, the query gets the same row id back
            ' rather than a second row.
            CommonQuery.SaveSelect(db, 3, arsProps, objFields, colSelect, "South 2+", lngAgain, 91101, "", True)
            Assert.Equal(lngRowID, lngAgain)

            Dim colSelect2 As New Collection, colWhere2 As New Collection
            CommonQuery.RestSelect(db, 3, objFields, colSelect2, lngRowID, 91101, True)
            CommonQuery.RestWhere(db, objFields, colWhere2, lngRowID, 91101, True)
            Assert.Equal(1, colSelect2.Count)
            Assert.Equal("Customer's name", colSelect2(1).Title)
            Assert.Equal("A", colSelect2(1).Sort)
            Assert.Equal(12, colSelect2(1).NumChars)
            Assert.Equal(2, colWhere2.Count)
            Assert.Equal("Like", colWhere2(2).Operation)
            Assert.True(colWhere2(1).BeginGroup And colWhere2(2).EndGroup)
            Assert.Equal("AND", colWhere2(1).Operator_)

            ' The host's named search (AdvancedFindAuto) by name gives the same WHERE as the query built before saving.
            Dim strWhereBefore As String = ""
            CommonQuery.BuildSQLString(3, db, 91101, New Collection, colWhere, objFields, , , strWhereBefore)
            Dim strFrom As String = "", strWhere As String = ""
            Dim objQuery As New clsCommonQuery
            ' QBSQLString finds the query by its name and rebuilds FROM and WHERE; that WHERE must
            ' equal the one built from colWhere before saving.
            objQuery.QBSQLString(3, db, db, 91101, "South 2+", CommonQuery.LevelType.Reference, strFrom, strWhere)
            Assert.Equal(strWhereBefore, strWhere)
            ' Customers 2, 3 and 4 pass CUSTID >= 2, and of those Baker and Dorn are South; sorted
            ' by CUSTID descending that gives Dorn, then Baker.
            Assert.Equal("Dorn;Baker;", Rows(db, "SELECT T011CUST.NAME FROM " & strFrom & " WHERE " & strWhere & " ORDER BY T011CUST.CUSTID DESC"))

            ' Removing the query also removes its QBWhere rows. The name then finds nothing, so
            ' QBSQLString returns an empty string and leaves strWhere empty.
            CommonQuery.RemoveQuery(db, 91101, lngRowID)
            Assert.Equal("0;", Rows(db, "SELECT Count(*) FROM QBWhere WHERE QBProperties_RowID = " & lngRowID))
            strWhere = ""
            Assert.Equal("", objQuery.QBSQLString(3, db, db, 91101, "South 2+", CommonQuery.LevelType.Reference, strFrom, strWhere))
            Assert.Equal("", strWhere)
        Finally
            CleanUp(db)
        End Try
    End Sub

    <Fact>
    Public Sub FileOutputWritesCommaTabAndFixedWidthLines()
        Dim db = OpenScreen()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "t011_output.txt")
        Try
            Dim objFields = CommonQuery.BuildQBFields(db, 91101, Nothing, False, CommonQuery.LevelType.All, True, True)
            Dim colSelect As New Collection, colWhere As New Collection
            colSelect.Add(NewSelect(Field(objFields, 91101, 2), "Name", "A", 6))
            ' LeadingZeros with 3 integer digits and 1 decimal digit turns customer 1 into 001.0,
            ' five characters, matching NumChars 5.
            colSelect.Add(New clsSelect With {.FieldID = Field(objFields, 91101, 1), .Title = "No", .FieldType = "N", .NumChars = 5, .FmtIntDigits = 3, .FmtDecDigits = 1, .LeadingZeros = True})
            colWhere.Add(NewWhere(Field(objFields, 91101, 1), "N", "<=", 2))

            ' The argument after the file name asks for a title line, and C gives quoted,
            ' comma-separated values; only customers 1 and 2 pass CUSTID <= 2, and they are sorted
            ' by name.
            Assert.True(CommonQuery.WriteTextFile(3, db, db, 91101, colSelect, colWhere, objFields, strFile, True, "C", "", True))
            Assert.Equal({"""Name"",""No""", """Ames"",""001.0""", """Baker"",""002.0"""}, File.ReadAllLines(strFile))
            ' Without the title line and with T, the values are tab-separated and unquoted.
            Assert.True(CommonQuery.WriteTextFile(3, db, db, 91101, colSelect, colWhere, objFields, strFile, False, "T", "", True))
            Assert.Equal({"Ames" & vbTab & "001.0", "Baker" & vbTab & "002.0"}, File.ReadAllLines(strFile))
            ' An empty format gives fixed width: each value is padded to its NumChars (Name to 6,
            ' No to 5) and trailing spaces are kept. The extra condition CUSTID > 1 applies
            ' together with CUSTID <= 2, which leaves only Baker.
            Assert.True(CommonQuery.WriteTextFile(3, db, db, 91101, colSelect, colWhere, objFields, strFile, True, "", "CUSTID > 1", True))
            Assert.Equal({"Name  No   ", "Baker 002.0"}, File.ReadAllLines(strFile))
        Finally
            CleanUp(db)
            File.Delete(strFile)
        End Try
    End Sub

End Class
