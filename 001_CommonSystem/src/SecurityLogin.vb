Imports CommonDBLayer

Public Module SecurityLogin

    ''' <summary>
    ''' Logs a user of a company in: reads the SecUsers row whose Field4 is xx_crypt of the user ID, compares
    ''' its Field6 with xx_crypt of the password and, when both match, fills objSecurity. Otherwise r_strMsg
    ''' tells why and r_blnLoginFailure (unknown user) or r_blnPasswordFailure (wrong password) is set.
    ''' </summary>
    Public Function LogUserIn(ByVal objCommonDB As clsCommonDBLayer, ByVal objSecurity As clsSecurity, _
                              ByVal v_strUserID As String, ByVal v_strPassword As String, ByVal v_strCompanyID As String, _
                              ByRef r_strMsg As String, ByRef r_blnLoginFailure As Boolean, _
                              ByRef r_blnPasswordFailure As Boolean) As Boolean
        Dim arsUser As Arrayset = Nothing
        Dim strSQL As String

        r_blnLoginFailure = False
        r_blnPasswordFailure = False
        v_strUserID = UCase(Trim(v_strUserID))

        strSQL = "SELECT * FROM SecUsers WHERE Field4 = ? AND CompanyID = ?"
        If Not objCommonDB.OpenArraySet(strSQL, arsUser, xx_crypt(v_strUserID), CC(v_strCompanyID)) Then
            r_strMsg = "Unable to Retrieve User Information!"
            r_blnLoginFailure = True
            Return False
        End If

        If arsUser.IsEmptySet Then
            r_strMsg = "Invalid User ID!"
            r_blnLoginFailure = True
            Return False
        End If

        If CC(arsUser("Field6").Value) <> xx_crypt(v_strPassword) Then
            r_strMsg = "Invalid Password!"
            r_blnPasswordFailure = True
            Return False
        End If

        With objSecurity
            .UserID = v_strUserID
            .Password = v_strPassword
            .CompanyID = v_strCompanyID
            .UserNbr = Val(xx_uncrypt(CC(arsUser("Field1").Value)))
            .FirstName = CC(arsUser("Field2").Value)
            .LastName = CC(arsUser("Field3").Value)
            .Group = NC(arsUser("GroupNbr").Value)
        End With
        r_strMsg = ""
        Return True
    End Function

End Module
