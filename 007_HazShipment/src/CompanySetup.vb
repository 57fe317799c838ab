Module CompanySetup

    ''' <summary>
    ''' Company setup's Replace Company ID button (table 7): moves every row of the signed-in company to the new
    ''' ID, then goes on under that ID.
    ''' </summary>
    Public Sub ReplaceCompanyID(ByRef Sys As clsSystem, ByVal v_strNewCompanyID As String)
        For Each strTable As String In New String() {"Company", "Departments", "SecUsers", "Customers", "Carriers", "Countries", "InnerPackaging",
                                                     "OuterPackaging", "TechnicalNames", "Reports", "Shipments", "ShipPackage", "ShipChemical", "ShipOverPack"}
            Sys.objCommonDB.ExecuteSQL("UPDATE " & strTable & " SET CompanyID = ? WHERE CompanyID = ?", v_strNewCompanyID, Sys.objSecurity.CompanyID)
        Next
        Sys.objSecurity.CompanyID = v_strNewCompanyID
    End Sub

End Module
