''' <summary>
''' What the database tests share: the program's clsSystem, a connection to an ODBC data source (HazShipper or
''' HAZMAT) that reads database nulls as 0 and "", the first column of a query's first row (Nothing where it returns none)
''' and the text of a report run through frmReports.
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

    ''' <summary>
    ''' Runs report v_strName through frmReports (the form the program's Print opens) and returns the text its own code
    ''' put into its controls, read back from the exported document.
    ''' </summary>
    Friend Function RunReport(ByVal Sys As clsSystem, ByVal v_strName As String, ByVal v_strFilter As String, ByVal v_lngShipmentID As Long,
                              Optional ByVal v_lngPackageID As Long = 0, Optional ByVal v_lngChemicalID As Long = 0,
                              Optional ByVal v_strCheckListType As String = "") As String
        Dim FORM As New CyraFen.frmReports With {.Sys = Sys, .M_strReportName = v_strName, .M_strReportFilter = v_strFilter, .ShipmentID = v_lngShipmentID,
                                                 .PackageID = v_lngPackageID, .ChemicalID = v_lngChemicalID, .CheckListType = v_strCheckListType, .PrinterName = ""}
        FORM.LoadReport()
        Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(FORM.Base64Report()))
    End Function

    ''' <summary>
    ''' The clsSystem the program's start makes under the seeded demo (Gold, every regulation): both connections, the
    ''' reference screens on the company database, MariaDB, and user v_strUserID of company v_strCompanyID.
    ''' </summary>
    Friend Function NewSys(ByVal v_strCompanyID As String, ByVal v_strUserID As String) As clsSystem
        Dim Sys As New clsSystem With {.INIFile = IO.Path.Combine(IO.Path.GetTempPath(), "TestDB-none.INI")}
        Sys.LoadConfiguration()
        Sys.objCommonDB = OpenDB("HazShipper")
        Sys.objHazCommonDB = OpenDB("HAZMAT")
        Sys.objRefCommonDB = Sys.objCommonDB
        Sys.objSecurity = New clsSecurity With {.CompanyID = v_strCompanyID, .Department = "", .Flags = "", .UserID = v_strUserID}
        Sys.g_strSysType = "G"
        Sys.DBType = clsSystem.DBTypeType.DBMySQL
        Return Sys
    End Function

End Module
