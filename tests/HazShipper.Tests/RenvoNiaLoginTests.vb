''' <summary>
''' Login (LogUserIn, as ctlPassword, 007 and 009 call it) against the HazShipper DSN. Rows use company T006.
''' </summary>
Public Class RenvoNiaLoginTests

    ''' <summary>
    ''' Builds a database layer for the HazShipper ODBC DSN over a network connection;
    ''' RenvoNiaSecurityTests reuses it, and each call returns a new object that nothing here
    ''' closes.
    ''' </summary>
    Friend Shared Function OpenHazShipper() As clsCommonDBLayer
        Dim objDB As New clsCommonDBLayer
        objDB.ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork
        objDB.ODBCDSName = "HazShipper"
        Return objDB
    End Function

    <Fact>
    Public Sub LogUserInAdmitsTheRightPasswordOnlyAndFillsSecurity()
        Dim objDB As clsCommonDBLayer = OpenHazShipper()
        Dim objSecurity As New clsSecurity
        Dim strMsg As String = "", blnLoginFailure As Boolean, blnPasswordFailure As Boolean
        ' Deleting first clears T006 rows left behind by an earlier failed run, so the INSERT
        ' below does not add a second user with the same ID.
        objDB.ExecuteSQL("DELETE FROM SecUsers WHERE CompanyID = 'T006'")
        ' User number, user ID and password go through xx_crypt, but the names and group stay
        ' plain; the asserts below expect 9006, T006USER and group 3 to come back from these
        ' columns.
        Assert.True(objDB.ExecuteSQL("INSERT INTO SecUsers (Field1, Field2, Field3, Field4, Field6, CompanyID, GroupNbr) VALUES ('" &
                                     xx_crypt("9006") & "', 'Ann', 'Lee', '" & xx_crypt("T006USER") & "', '" & xx_crypt("Secret6") & "', 'T006', 3)"))
        Try
            ' The ID is passed in lower case, and the test expects it to be accepted and stored
            ' upper case in UserID, so the ID match ignores case.
            Assert.True(LogUserIn(objDB, objSecurity, "t006user", "Secret6", "T006", strMsg, blnLoginFailure, blnPasswordFailure))
            Assert.Equal("T006USER", objSecurity.UserID)
            Assert.Equal("T006", objSecurity.CompanyID)
            Assert.Equal(9006L, objSecurity.UserNbr)
            Assert.Equal(3, objSecurity.Group)
            Assert.Equal("Ann", objSecurity.FirstName)
            Assert.False(blnLoginFailure Or blnPasswordFailure)

            ' Passing "secret6" for the stored "Secret6" must fail, so the password comparison is
            ' case-sensitive; only the password flag may be set.
            Assert.False(LogUserIn(objDB, New clsSecurity, "T006USER", "secret6", "T006", strMsg, blnLoginFailure, blnPasswordFailure))
            Assert.Equal("Invalid Password!", strMsg)
            Assert.True(blnPasswordFailure)
            Assert.False(blnLoginFailure)

            ' strMsg and both flags are reused from the previous call, so each failing call must
            ' overwrite them; an unknown ID sets only the login flag.
            Assert.False(LogUserIn(objDB, New clsSecurity, "NOBODY6", "Secret6", "T006", strMsg, blnLoginFailure, blnPasswordFailure))
            Assert.Equal("Invalid User ID!", strMsg)
            Assert.True(blnLoginFailure)
            Assert.False(blnPasswordFailure)
        Finally
            ' The cleanup sits in Finally so a failed assert still removes the T006 user.
            objDB.ExecuteSQL("DELETE FROM SecUsers WHERE CompanyID = 'T006'")
        End Try
    End Sub

End Class
