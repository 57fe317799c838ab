''' <summary>
''' 003's own classes against MariaDB over the HazShipper DSN, with the shipped schema and seed. Rows use CompanyID 'T009'.
''' </summary>
Public Class DatabaseTests

    <Fact>
    Public Sub ShipmentRowsAreWrittenReadBackTypedAndCopiedByAddToDB()
        Dim objDB As clsCommonDBLayer = OpenDB("HazShipper")
        Dim ars As Arrayset = Nothing
        ' Clearing T009 first keeps rows left by an interrupted earlier run from adding to the row
        ' counts and single-row reads below.
        objDB.ExecuteSQL("DELETE FROM Shipments WHERE CompanyID = 'T009'")
        Try
            ' The apostrophe name goes through ApConv before it is joined into the SQL text.
            ' SQLDate builds the MySQL date literal from a separate date and time, and the later
            ' read shows the two come back combined as one date-time value.
            Assert.True(objDB.ExecuteSQL("INSERT INTO Shipments (CompanyID, RegType, CustName, ShipDate, PalletWeight) VALUES ('T009', 1, '" &
                                         ApConv("O'Brien") & "', " & SQLDate(clsSystem.DBTypeType.DBMySQL, #3/4/2025#, #1:02:03 PM#) & ", 12.5)"))
            ' The update runs after the insert, so reading RegType as 2 proves it reached the
            ' inserted row.
            Assert.True(objDB.ExecuteSQL("UPDATE Shipments SET RegType = 2 WHERE CompanyID = 'T009'"))

            Assert.True(objDB.OpenArraySet("SELECT * FROM Shipments WHERE CompanyID = 'T009'", ars))
            ' ArrayCount is the highest row index, not the number of rows: one row gives 0 here,
            ' and two rows give 1 after AddToDB.
            Assert.Equal(0L, ars.ArrayCount)
            Assert.Equal(2, ars("RegType").Value)
            Assert.Equal("O'Brien", ars("CustName").Value)
            Assert.Equal(#3/4/2025 1:02:03 PM#, ars("ShipDate").Value)
            Assert.Equal(12.5, ars("PalletWeight").Value)
            ' WayBill is never written by the insert, yet its value reads back as an empty string
            ' rather than a null.
            Assert.Equal("", ars("WayBill").Value)
            ' The first row's key is kept so the row added next can be shown to receive a larger
            ' key.
            Dim lngFirstID As Long = ars("ShipmentID").Value

            ' AddToDB writes the current row as a new one, leaving out the key it is told to skip.
            ars.AddNew()
            ars("CompanyID").Value = "T009"
            ars("CustName").Value = "Second's"
            ars("ShipDate").Value = #5/6/2025#
            ars("PalletWeight").Value = 3.25
            ' The key to skip is named in upper case while the column is ShipmentID. The test
            ' expects the database to assign the new key, so it must come out larger than the
            ' first row's key.
            ars.AddToDB("SHIPMENTID")

            ' ORDER BY ShipmentID puts the newly added row last, which is the row MoveLast
            ' selects.
            Assert.True(objDB.OpenArraySet("SELECT * FROM Shipments WHERE CompanyID = 'T009' ORDER BY ShipmentID", ars))
            Assert.Equal(1L, ars.ArrayCount)
            ars.MoveLast()
            Assert.True(ars("ShipmentID").Value > lngFirstID)
            Assert.Equal("Second's", ars("CustName").Value)
            Assert.Equal(#5/6/2025#, ars("ShipDate").Value)
            Assert.Equal(3.25, ars("PalletWeight").Value)

            ' Values handed over as parameters go in and come back as they are, quote and backslash too.
            Assert.True(objDB.ExecuteSQL("INSERT INTO Shipments (CompanyID, RegType, CustName) VALUES (?, ?, ?)", "T009", 1, "O'Brien\'s \ Sons"))
            ' The WHERE clause matches the same text passed as a parameter, so the row is found
            ' only if the stored name equals what was sent, quote and backslashes included.
            Assert.True(objDB.OpenArraySet("SELECT CustName FROM Shipments WHERE CompanyID = ? AND CustName = ?", ars, "T009", "O'Brien\'s \ Sons"))
            Assert.Equal("O'Brien\'s \ Sons", ars("CustName").Value)
        Finally
            ' The cleanup sits in Finally, so it runs even when an assertion fails.
            objDB.ExecuteSQL("DELETE FROM Shipments WHERE CompanyID = 'T009'")
        End Try
    End Sub

    <Fact>
    Public Sub RolledBackWorkIsGoneAndCommittedWorkStays()
        Dim objDB As clsCommonDBLayer = OpenDB("HazShipper")
        Dim arrRows As Object = Nothing
        Dim ds As DataSet = Nothing
        objDB.ExecuteSQL("DELETE FROM Customers WHERE CompanyID = 'T009'")
        Try
            ' The first transaction is rolled back and the second committed, so only the 'Kept'
            ' customer may remain.
            objDB.BeginTrans()
            objDB.ExecuteSQL("INSERT INTO Customers (CompanyID, CustomerID, LastName) VALUES ('T009', '1', 'Rolled')")
            objDB.RollBack()
            objDB.BeginTrans()
            objDB.ExecuteSQL("INSERT INTO Customers (CompanyID, CustomerID, LastName) VALUES ('T009', '2', 'Kept')")
            objDB.CommitTrans()

            Assert.True(objDB.OpenSQL("SELECT LastName, CustomerID FROM Customers WHERE CompanyID = 'T009'", arrRows))
            ' The first dimension indexes rows: with two selected columns, a bound of 0 here means
            ' exactly one row, and (0, 0) is that row's LastName.
            Assert.Equal(0, UBound(arrRows, 1))
            Assert.Equal("Kept", arrRows(0, 0))
            ' The data set is filled under the table name "Customers", and the company is passed
            ' as the ? parameter.
            Assert.True(objDB.OpenDataSet("SELECT LastName FROM Customers WHERE CompanyID = ?", ds, "Customers", "T009"))
            Assert.Equal(1, ds.Tables("Customers").Rows.Count)
        Finally
            objDB.ExecuteSQL("DELETE FROM Customers WHERE CompanyID = 'T009'")
        End Try
    End Sub

    <Fact>
    Public Sub BadStatementsAndBadDataSourcesReportTheirError()
        Dim objDB As clsCommonDBLayer = OpenDB("HazShipper")
        Dim ars As Arrayset = Nothing
        ' With Silent at its default a failing statement throws. After Silent is set to True, the
        ' same failure returns False instead.
        Assert.ThrowsAny(Of Exception)(Sub() objDB.ExecuteSQL("UPDATE NoSuchTable SET x = 1"))
        objDB.Silent = True
        Assert.False(objDB.ExecuteSQL("UPDATE NoSuchTable SET x = 1"))
        Assert.False(objDB.OpenArraySet("SELECT NoSuchColumn FROM Company", ars))
        ' Even after a failed open, ars is left as an empty set rather than Nothing, so IsEmptySet
        ' can be called on it.
        Assert.True(ars.IsEmptySet)

        ' A data source that cannot be opened is retried, then reported, never run against a missing connection.
        Dim objBad As New clsCommonDBLayer
        ' A fresh layer is never opened by hand; its first statement has to try the nonexistent
        ' DSN itself.
        objBad.ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork
        objBad.ODBCDSName = "NoSuchDSN"
        Dim ex As Exception = Record.Exception(Sub() objBad.ExecuteSQL("SELECT 1"))
        Assert.NotNull(ex)
        ' The error must come from the failed connection, not from a NullReferenceException raised
        ' by running on a connection that never opened.
        Assert.IsNotType(Of NullReferenceException)(ex)
    End Sub

    <Fact>
    Public Sub SeededShippingUserReachesItsMenuNodesOnly()
        Dim objSecurity As New clsSecurity
        objSecurity.objCommonDB = OpenDB("HazShipper")
        ' User 2 is the seeded shipping user, who has rights on Customers but not on the secured
        ' Countries node.
        objSecurity.UserNbr = 2
        Dim blnViewOnly As Boolean = True
        ' ValidUser reports view-only access through its ByRef second argument. Starting it at
        ' True shows the call clears it for a user with full rights.
        Assert.True(objSecurity.ValidUser("Customers", blnViewOnly))
        Assert.False(blnViewOnly)
        Assert.False(objSecurity.ValidUser("Countries (Secured)"))
        objSecurity.UserNbr = 99
        ' User 99 has no seeded rights, so even Customers is refused.
        Assert.False(objSecurity.ValidUser("Customers"))
    End Sub

End Class
