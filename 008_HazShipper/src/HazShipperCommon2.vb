Option Compare Text

Module HazShipperCommon2
    Public Function GenerateRegistration(v_strSysType As String, v_strComputerName As String, v_dteExpire As Date, v_bln49CFR As Boolean, v_blnIATA As Boolean, v_blnIMO As Boolean, v_blnTDG As Boolean, v_blnQB As Boolean, v_blnUPSOnly As Boolean, v_blnUPSCB As Boolean, v_blnUPSCA As Boolean, v_blnMSDS As Boolean, v_blnInterface As Boolean, v_blnSilentInterface As Boolean, v_blnNetWork As Boolean, v_intNetworkSeats As Integer, v_intDepartments As Integer, v_blnDemoActivation As Boolean, v_strFlags As String, v_blnFedEx As Boolean, v_blnAirborne As Boolean, v_blnCommon As Boolean, v_intLastVersion As Integer, v_blnUPSRegs As Boolean, v_blnFedExRegs As Boolean, v_blnLithiumBatteries As Boolean, v_blnLithiumBatteriesOnly As Boolean, v_strCompanyID As String, v_blnNewWay As Boolean, v_strZipCode As String, v_blnFedExInt As Boolean, v_blnUPSInt As Boolean, v_blnSignature As Boolean) As String
        Dim l_strKey As String = ""

        l_strKey = v_strComputerName
        If v_blnNetWork Then
            If (v_blnNewWay) Then
                l_strKey = l_strKey & "XNET" & v_strCompanyID
            Else
                ' Old-style network keys drop the computer name, so every machine in the company
                ' gets the same key text.
                l_strKey = "NETWORK" & v_strCompanyID
            End If
        End If
        ' Each enabled option adds one fixed letter in this fixed order, so reordering or reusing
        ' a letter changes keys already issued.
        l_strKey = l_strKey & "&" & Format(v_dteExpire, "yyyyMMdd") & "&" & v_strSysType & IIf(v_bln49CFR, "C", "") & IIf(v_blnIATA, "I", "") & IIf(v_blnIMO, "O", "") & IIf(v_blnTDG, "Y", "") & IIf(v_blnQB, "Q", "") & IIf(v_blnUPSOnly, "U", "") & IIf(v_blnUPSCB, "R", "") & IIf(v_blnUPSCA, "E", "") & IIf(v_blnFedEx, "X", "") & IIf(v_blnFedExInt, "B", "") & IIf(v_blnAirborne, "A", "") & IIf(v_blnCommon, "T", "") & IIf(v_blnMSDS, "M", "") & IIf(v_blnInterface, "F", "") & IIf(v_blnDemoActivation, "D", "") & IIf(v_blnUPSRegs, "J", "") & IIf(v_blnFedExRegs, "K", "") & IIf(v_blnSilentInterface, "H", "") & IIf(v_blnLithiumBatteries, "L", "") & IIf(v_blnLithiumBatteriesOnly, "P", "") & IIf(v_blnUPSInt, "W", "") & IIf(v_blnSignature, "S", "")
        Debug.Print("l_strKey = " & l_strKey)

        ' Seats count only for network keys. Zero or negative counts add nothing, as with
        ' departments and version below. For example, 5 seats, 2 departments and version 3 add
        ' "N5D2V3".
        If v_blnNetWork And v_intNetworkSeats > 0 Then
            l_strKey = l_strKey & "N" & v_intNetworkSeats
        End If

        If v_intDepartments > 0 Then
            l_strKey = l_strKey & "D" & v_intDepartments
        End If

        If v_intLastVersion > 0 Then
            l_strKey = l_strKey & "V" & v_intLastVersion
        End If

        ' Flags and postal code each start a new "&" section, and blank values leave no separator.
        If Len(Trim(v_strFlags)) > 0 Then
            l_strKey = l_strKey & "&" & Trim(v_strFlags)
        End If

        If Len(Trim(v_strZipCode)) > 0 Then
            l_strKey = l_strKey & "&ZZ" & Trim(v_strZipCode)
        End If

        GenerateRegistration = xx_crypt2(l_strKey, 1)
    End Function

End Module
