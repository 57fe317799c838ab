''' <summary>
''' Marks a shipment as cancelled in the Shipments table, but only after confirming that the caller
''' may use the interface. CancelShipment builds a system object and connects both databases. It
''' then logs the user in, loads the company configuration, and checks the company's registration
''' and this machine's interface activation before running the update. A failed login or check shows
''' a message box and returns False; otherwise the result stays True.
''' </summary>
Public Class clsMisc
    Public Function CancelShipment(ByVal v_strUserID As String, _
                                    ByVal v_strPassword As String, _
                                    ByVal v_strCompanyID As String, _
                                    ByVal v_lngShipmentID As Long) As Object
        Dim objSystem As CommonSystem.clsSystem
        Dim strWarningMsg As String = ""
        Dim strErrMsg As String = ""

        Dim objTestSet As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String
        Dim strRegistration As String
        Dim intDSVersion As Integer
        Dim strReturnMsgs As String = ""
        Dim blnCheckDSExpiration As Boolean

        ' The result starts as True, so the function reports success unless a check below sets it
        ' to False; because the return type is Object, callers get a boxed Boolean.
        CancelShipment = True

        '
        ' Set up the system object.
        '
        objSystem = New CommonSystem.clsSystem

        ' Opens the main and reference connections on the system object; both are closed on the
        ' login-failure path and again at the end.
        HazShipperCommon.SetCommonDBConnection(objSystem, objSystem.objCommonDB, objSystem.objRefCommonDB, _
                                                True)

        objSystem.objSecurity = New CommonSystem.clsSecurity
        ' The security object shares the main connection, so LogUserIn works against the same
        ' database.
        objSystem.objSecurity.objCommonDB = objSystem.objCommonDB

        '
        ' Login the user.
        '
        If Not LogUserIn(objSystem.objCommonDB, _
                        objSystem.objSecurity, _
                        v_strUserID, _
                        v_strPassword, _
                        v_strCompanyID, _
                        strWarningMsg, False, _
                        False) Then

            MsgBox(strWarningMsg, MsgBoxStyle.Exclamation, "Login Error")
            CancelShipment = False
            ' Errors raised while closing are ignored, so a login failure still returns False.
            On Error Resume Next
            objSystem.objCommonDB.CloseConnection()
            objSystem.objRefCommonDB.CloseConnection()
            On Error GoTo 0
            Exit Function
        End If

        '
        ' Load additional configuration data.
        '
        objSystem.LoadHazCompanyConfiguration()

        '
        ' Check that the user has a valid Haz-Shipper registration.
        '
        strSQL = "SELECT Registration FROM Company WHERE CompanyID = '" _
                    & Replace(objSystem.objSecurity.CompanyID, "'", "''") & "'"

        ' Single quotes in the company ID are doubled so the value stays inside the SQL literal,
        ' so A'B becomes A''B; if the query does not open, the registration check is skipped.
        If objSystem.objCommonDB.OpenArraySet(strSQL, objTestSet) Then
            With objTestSet
                ' With no company row, processing continues without validating a registration.
                If Not .IsEmptySet() Then
                    strRegistration = .DefField("Registration").Value

                    ' ValidRegistration fills the version, messages, expiration flag and error
                    ' text by reference; only the error text is used here.
                    If Not HazShipperCommon.ValidRegistration(objSystem, strRegistration, intDSVersion, _
                                                strReturnMsgs, blnCheckDSExpiration, strErrMsg, _
                                                objSystem.objSecurity.CompanyID) Then
                        MsgBox(strErrMsg, MsgBoxStyle.Exclamation, "Login Error")
                        CancelShipment = False
                        Exit Function
                    End If
                End If
            End With
        End If


        '
        ' Check that this machine is activated for the interface.
        '
        If Not objSystem.g_blnInterface And Not objSystem.g_blnSilentInterface Then

            ' Reached only when neither the normal nor the silent interface flag is set; either
            ' one alone lets processing continue.
            MsgBox("This machine has not been activated for an the Haz-Shipper Interface!", _
                    MsgBoxStyle.Exclamation, _
                    "Login Error")
            CancelShipment = False
            Exit Function
        End If

        ' The shipment ID is a Long, so it is appended without quotes, so 42 gives "WHERE
        ' ShipmentID = 42".
        strSQL = "UPDATE Shipments SET CancelShipment = 1 WHERE ShipmentID = " & v_lngShipmentID

        objSystem.objCommonDB.ExecuteSQL(strSQL)

        ' =======================================================
        ' Release the database objects.
        '
        On Error Resume Next
        ' Errors during cleanup are suppressed so that a failed close does not change the result.
        objSystem.objCommonDB.CloseConnection()
        objSystem.objRefCommonDB.CloseConnection()
        objSystem.objCommonDB = Nothing
        objSystem.objRefCommonDB = Nothing
        objSystem = Nothing
        On Error GoTo 0
        '
        ' Cleanup.
        ' =======================================================
    End Function
End Class
