Imports CommonDBLayer
Imports CommonSystem.Utility

Module CyraFen
    Public Function IsMaterialHidden(ByRef Sys As CommonSystem.clsSystem, v_lngShipmentID As Long, v_lngChemicalID As Long) As Boolean

        Dim w_objArrayset As Arrayset = Nothing
        Dim v_strSQL As String

        IsMaterialHidden = False

        v_strSQL = "SELECT PrintPaperWork.LTDQTY, PrintPaperWork.UNNum, PrintPaperWork.ShowSpecBox, PrintPaperWork.RegType, PrintPaperWork.USEIDLABELLTDQTY, PrintPaperWork.ModeNum, ShipChemical.ShipMarine, ShipChemical.HazardousWaste, ShipChemical.RQ, ShipChemical.Exceptions " _
                    & "FROM PrintPaperWork INNER JOIN ShipChemical ON ShipChemical.ChemicalID = PrintPaperwork.ChemicalID " _
                    & "WHERE PrintPaperWork.ShipmentID = " & v_lngShipmentID & " AND PrintPaperWork.ChemicalID = " & v_lngChemicalID
        If Sys.objCommonDB.OpenArraySet(v_strSQL, w_objArrayset) Then
            ' Every condition below must hold for the material to be left off the papers. Failing
            ' any one of them, or getting no row back, keeps it shown.
            If Not w_objArrayset.IsEmptySet Then
                'The following changes were made when adding DOT stuff to receiving papers
                IsMaterialHidden = w_objArrayset.DefField("LTDQTY").Value(-1) = "LTD QTY" _
                            And w_objArrayset.DefField("UNNum").Value(-1) <> "UN3373" _
                            And w_objArrayset.DefField("Exceptions").Value(-1) <> "173.309" _
                            And w_objArrayset.DefField("ShowSpecBox").Value(-1) = False _
                            And w_objArrayset.DefField("RegType").Value(-1) = 1 _
                            And w_objArrayset.DefField("UseIDLabelLTDQTY").Value(-1) <> False _
                            And w_objArrayset.DefField("ModeNum").Value(-1) <> 2 _
                            And w_objArrayset.DefField("ModeNum").Value(-1) <> 3 _
                            And w_objArrayset.DefField("ModeNum").Value(-1) <> 7 _
                            And NC(w_objArrayset.DefField("ShipMarine").Value(-1)) = 0 _
                            And NC(w_objArrayset.DefField("HazardousWaste").Value(-1)) = 0 _
                            And Trim(CC(w_objArrayset.DefField("RQ").Value(-1))) = ""
            End If
        End If
    End Function

    Public Function GetEmployeeID(ByRef Sys As CommonSystem.clsSystem, v_strUserID As String) As String
        'This function is useful in situations in which the common log on password contains the employee number of the
        'individual whose user-name and password is currently being used to log on to HAZCOM 2000.

        Dim w_objArrayset As Arrayset = Nothing
        Dim w_strSQL As String

        GetEmployeeID = ""

        'Ultimately, this function is supposed to find the active employee number for the individual who enters the correct
        'user name and password combination that has been encrypted in the Field 4 field of the SecUsers table.  The optional
        'label maker application uses the encrypted Field 4 field to store the employee number and the Hazcom 2000
        'application keeps the first letter and the last four digits of each user's social security number in the 
        'SocialSecurity number field.
        w_strSQL = "SELECT SocialSecurityNumber FROM SecUsers WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) _
                    & "' AND Field4 = '" & xx_crypt(v_strUserID) & "'"

        If Sys.objCommonDB.OpenArraySet(w_strSQL, w_objArrayset) Then
            If Not w_objArrayset.IsEmptySet Then
                ' The match is made on the encrypted Field4 value, so v_strUserID has to be the
                ' plain value. The function returns an empty string when there is no match or the
                ' query fails.
                GetEmployeeID = w_objArrayset.DefField("SocialSecurityNumber").Value(-1)
            End If
        End If
    End Function
    Public Function IsSpecialProvUsed(ByRef Sys As CommonSystem.clsSystem, v_lngChemicalID As Long, v_strSpecialProvision As String) As Boolean
        'Function retuns true if the requested special provision has been used with this material
        Dim w_objArrayset As Arrayset = Nothing

        IsSpecialProvUsed = False
        Dim v_strSQL = "SELECT RegulationID FROM SpecialProvisions WHERE ChemicalID = " & v_lngChemicalID

        If Sys.objCommonDB.OpenArraySet(v_strSQL, w_objArrayset) Then
            With w_objArrayset
                If Not .IsEmptySet Then
                    ' The cursor is moved to the first row so that every provision of the material
                    ' is compared.
                    .MoveFirst()

                    While Not .EOF
                        If v_strSpecialProvision = w_objArrayset.DefField("RegulationID").Value(-1) Then
                            IsSpecialProvUsed = True
                            ' The loop stops at the first matching RegulationID. An exact string
                            ' match is required.
                            Exit While
                        End If
                        .MoveNext()
                    End While
                End If
            End With
        End If
    End Function
    'Routine checks to see if a material is both environmentally hazardous and regulated and returns true or false
    'It also factors in the ORM-D exception that allows shippers to ship materials in ORM-D quantities by rail or highway
    Public Function IsEnvHazAndRegulated(ByRef Sys As CommonSystem.clsSystem, v_lngChemicalID As Long) As Boolean
        Dim w_objArrayset As Arrayset = Nothing
        Dim w_objHazmatArrayset As Arrayset = Nothing
        Dim v_strSQL As String
        Dim v_strQuantity As String
        '   UN#           2904      2905      2570      2802     1587     1698      1699      3450     2279      1623        1624        1625        1626        1627         1629        1630     2778      3012      3011        2277        1631       1634         2024        2025         1636        1637       1639       1640      1641      1642         1643       1644       1645       1646        1259        1653      2788       3146      2787       3020       3019      2786       2471      2315       3432      3155         1674        2026        1894       1895       2447      1381       3151        3152      1679       2316      2317        2567      2574      2046
        v_strQuantity = "UN2904,UN2905,UN2570,UN2802,UN1587,UN1698,UN1699,UN3450,UN2279,UN1623,UN1624,UN1625,UN1626,UN1627,UN1629,UN1630,UN2778,UN3012,UN3011,UN2277,UN1631,UN1634,UN2024,UN2025,UN1636,UN1637,UN1639,UN1640,UN1641,UN1642,UN1643,UN1644,UN1645,UN1646,UN1259,UN1653,UN2788,UN3146,UN2787,UN3020,UN3019,UN2786,UN2471,UN2315,UN3432,UN3155,UN1674,UN2026,UN1894,UN1895,UN2447,UN1381,UN3151,UN3152,UN1679,UN2316,UN2317,UN2567,UN2574,UN2046"

        IsEnvHazAndRegulated = False
        v_strSQL = "SELECT ShipChemical.RegType, ShipChemical.UNNum, ShipChemical.RQ, ShipChemical.NoShippingPapers, ShipChemical.Qty, ShipChemical.Multiplier, ShipChemical.ShipMarine, ShipChemical.HazmatID, Modes.ModeNum " _
                    & "FROM ((ShipChemical INNER JOIN Shipments ON Shipments.ShipmentID = ShipChemical.ShipmentID) INNER JOIN Modes ON Modes.RegType = Shipments.RegType AND Modes.ModeID = Shipments.ModeID) " _
                    & "WHERE ShipChemical.ChemicalID = " & v_lngChemicalID

        If Sys.objCommonDB.OpenArraySet(v_strSQL, w_objArrayset) Then
            If Not w_objArrayset.IsEmptySet Then
                ' The Hazmat lookup goes through objHazCommonDB, not objCommonDB. It is keyed on
                ' the RegType and HazmatID of the shipment row.
                v_strSQL = "SELECT Marine FROM Hazmat" _
                            & " WHERE RegType = " & w_objArrayset.DefField("RegType").Value(-1) _
                            & " AND HazmatID = " & w_objArrayset.DefField("HazmatID").Value(-1)
                If Sys.objHazCommonDB.OpenArraySet(v_strSQL, w_objHazmatArrayset) Then
                    ' Both branches sit inside this check, so a material with no Hazmat row
                    ' returns False even when its UN number would otherwise qualify.
                    If Not w_objHazmatArrayset.IsEmptySet Then
                        ' Any one of the two branches is enough. The first needs regulation type
                        ' 2, no A197 provision and a UN number equal to UN3082 or UN3077.
                        ' Each entry is compared whole, so a fragment such as "3082" or an
                        ' empty UN number does not match.
                        If w_objArrayset.DefField("RegType").Value(-1) = 2 _
                            And Not IsSpecialProvUsed(Sys, v_lngChemicalID, "A197") _
                            And InStr("|UN3082|UN3077|", "|" & CC(w_objArrayset.DefField("UNNum").Value(-1)) & "|") > 0 Then
                            IsEnvHazAndRegulated = True
                        ElseIf w_objArrayset.DefField("ModeNum").Value(-1) = 9 _
                            And (w_objArrayset.DefField("RegType").Value(-1) = 1 Or w_objArrayset.DefField("RegType").Value(-1) = 3) _
                            And w_objHazmatArrayset.DefField("Marine").Value(-1) <> 0 _
                            And (NC(w_objArrayset.DefField("Qty").Value(-1)) * NC(w_objArrayset.DefField("Multiplier").Value(-1)) > 5 _
                                Or (w_objArrayset.DefField("RegType").Value(-1) = 1 And InStr("," & v_strQuantity & ",", "," & CStr(w_objArrayset.DefField("UNNum").Value(-1)) & ",") > 0)) _
                            And w_objArrayset.DefField("ShipMarine").Value(-1) = 0 Then
                            IsEnvHazAndRegulated = True
                        End If
                    End If
                End If
            End If
        End If

        Return (IsEnvHazAndRegulated)
    End Function
End Module
