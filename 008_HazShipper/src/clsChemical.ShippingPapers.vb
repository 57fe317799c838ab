' Decides shipping-paper exemptions and authorization for one chemical line, using the chemical's
' own fields together with its parent Shipment and Package. NoShippingPapers is the main entry
' point. It runs general exemptions first, then early returns keyed on Shipment.RegType, then a
' lithium battery evaluation that can grant an exemption and later take it back. It reports its
' message and a lithium flag through ByRef arguments. GetAuth and ForbiddenByAircraft read the
' Special and Forbidden fields, GetSubNumber looks up a label class in the hazard database, and
' GetClosedCup tests mode and class. Option Compare Text makes every "=" comparison and every
' InStr search here case-insensitive, so "un3480" matches "UN3480".
Option Compare Text

Imports Haz_Shipment
Imports CommonSystem
Imports CommonSystem.Utility

Partial Public Class clsChemical

    'Start variable declarations
    'End variable declarations

    Public Function GetSubNumber() As String

        ' Stays "" when the lookup fails or returns no row, so callers get an empty string rather
        ' than Nothing.
        Dim strAns As String = ""

        Dim objArraySet As CommonDBLayer.Arrayset = Nothing
        ' SubRisk 15 is answered without a database lookup. The Integer 1 is converted to the
        ' string "1" on assignment.
        If Me.SubRisk = 15 Then
            strAns = 1
        Else
            ' Otherwise the class comes from Labels_Classes, matched on the shipment's RegType and
            ' on SubRisk used as LabelID. Both values are concatenated into the SQL text as
            ' numbers.
            Dim strSQL As String = "SELECT Class from Labels_Classes where RegType = " & Shipment.RegType & " and LabelID = " & Me.SubRisk
            If Sys.objHazCommonDB.OpenArraySet(strSQL, objArraySet) Then
                If Not objArraySet.IsEmptySet Then
                    ' Only the Class field of the current row is read.
                    strAns = objArraySet.DefField("Class").Value
                End If
            End If
        End If

        Return strAns

    End Function

    Public Function GetClosedCup() As Boolean

        ' True only when the mode ID is 301 or 303 and "3" appears as the primary DOT class or as
        ' either subsidiary.
        Return (Me.Shipment.ModeID = 301 Or Me.Shipment.ModeID = 303) And (Me.ClassDOT = "3" Or Me.Subsidiary1 = "3" Or Me.Subsidiary2 = "3")

    End Function

    ''' <summary>
    ''' Returns True when no shipping papers are needed, and then sets r_strMsg to the fixed
    ''' message. Neither ByRef argument is reset on entry, so a value the caller passes in comes
    ''' back unchanged when no branch writes to it.
    ''' </summary>
    Public Function NoShippingPapers(Optional ByRef r_strMsg As String = "", Optional ByRef r_blnIsLithium1B As Boolean = False) As Boolean

        Dim blnAns As Boolean = False

        Dim blnReady As Boolean, blnFlash As Boolean, blnFreeze As Boolean, blnNoPlacards As Boolean
        SetPlackards(blnReady, blnFlash, blnFreeze, blnNoPlacards, Me.Shipment.CompanyLTDQTY)

        'CONVERT TO KG-------------
        Dim dblPackWeight As Double = Package.Weight
        ' Package weight in pounds is divided by 2.205 and rounded to 3 places. For example, 66.15
        ' lbs gives 30 kg. The result drives the UN3496 limit and the 30 kg lithium package limit.
        If LCase(Package.WeightType) = "lbs" Then
            dblPackWeight = Package.Weight / 2.205
            dblPackWeight = Round(dblPackWeight, 3)
        End If

        ' Any unit other than "kg" is treated as pounds at 0.4536, so 20 lbs gives 9.072. This
        ' value is used only for the lithium 1B weight caps of 10 and 2.5.
        Dim dblNetWeight As Double = Me.NetWeight * IIf(Me.NetWeightType = "kg", 1, 0.4536)

        ' Every branch of this chain gives the same exemption and message, so their order does not
        ' change the result. Only when none of them matches does the Else branch run the
        ' regime-specific and lithium checks.
        If Package.Excepted And Shipment.ModeNum <> 9 Then
            'NO SHIPPING PAPERS REQUIRED-------------------
            blnAns = True
            r_strMsg = "No Shipping Papers Required"

        ElseIf (ClassDOT = "7" And Me.RadioActiveExceptions) And Shipment.RegType = 1 Then
            blnAns = True
            r_strMsg = "No Shipping Papers Required"

        ElseIf Shipment.RegType = 2 And (Me.NonBulk = "650" Or Me.AirCargo = "650") Then
            blnAns = True
            r_strMsg = "No Shipping Papers Required"

        ElseIf Shipment.RegType = 2 And (Me.NonBulk = "959" Or Me.AirCargo = "959") Then
            blnAns = True
            r_strMsg = "No Shipping Papers Required"

        ElseIf Shipment.RegType = 2 And HazmatID = 6409 Then
            blnAns = True
            r_strMsg = "No Shipping Papers Required"

        ElseIf Shipment.RegType = 2 And Me.IsSpecialProvUsed("A67") And (Shipment.CompanyCountry = "USA" Or Shipment.CustomerCountry = "USA") Then
            blnAns = True
            r_strMsg = "No Shipping Papers Required"

        ElseIf Shipment.RegType = 2 And IsEnvHazAndNotRegulated() Then
            blnAns = True
            r_strMsg = "No Shipping Papers Required"

        ElseIf Me.RadioActiveExceptions Then
            blnAns = True
            r_strMsg = "No Shipping Papers Required"

        Else
            ' For RegType 3 or 4, two HazMat IDs, and UN3496 in a package under 100 kg, return at
            ' once and skip the lithium evaluation.
            If Shipment.RegType = 3 Or Shipment.RegType = 4 Then
                If m_lngHazMatID = 3522 Or m_lngHazMatID = 5938 Then
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns

                ElseIf UNNum = "UN3496" And dblPackWeight < 100 Then    '2c-pg11
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns
                End If
            End If

            ' For RegType 1, each match returns at once. HazMat ID 1344 returns False with
            ' r_strMsg untouched, so the lithium checks never run for it.
            If Shipment.RegType = 1 Then    '***FLAGGED***
                If m_lngHazMatID = 5047 Or m_lngHazMatID = 6103 Then    '(3) NO SHIPPING PAPERS REQUIRED-------------------
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns

                ElseIf m_lngHazMatID = 1344 Then    'PHOSPHORUS Is FLAGGED NO Shipping Papers REQUIRED---------
                    blnAns = False
                    Return blnAns

                ElseIf Package.Ship1734 Then
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns

                ElseIf (Shipment.ModeNum = 6 Or Shipment.ModeNum = 5 Or Shipment.ModeNum = 8) And UNNum = "NONE" Then
                    '(6) NO SHIPPING PAPERS REQUIRED-------------------
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns

                ElseIf (Shipment.ModeNum = 6 Or Shipment.ModeNum = 5 Or Shipment.ModeNum = 8) And UNNum = "UN1845" Then
                    '(7) NO SHIPPING PAPERS REQUIRED-------------------
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns

                ElseIf Me.ShipExc And Exceptions = "173.134" Then
                    '(8) NO SHIPPING PAPERS REQUIRED-------------------
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns

                ElseIf (Me.ShipExc And Me.Shipment.UseIDLabelLTDQTY And LTDQTY = "LTD QTY" And Not Me.ShipMarine And Not Me.HazardousWaste _
                        And RQ <> "RQ" And Shipment.ModeNum <> 2 And Shipment.ModeNum <> 3 _
                        And Shipment.ModeNum <> 7 And Shipment.ModeNum <> 9) And UNNum <> "ID8000" Then
                    '(17) NO SHIPPING PAPERS REQUIRED-------------------
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns

                ElseIf Me.ShipExc And Exceptions = "173.159a" Then
                    '(19) NO SHIPPING PAPERS REQUIRED-------------------
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns

                ElseIf Me.ShipExc And Me.Exceptions = "173.186" Then
                    'NO SHIPPING PAPERS REQUIRED-------------------
                    blnAns = True
                    r_strMsg = "No Shipping Papers Required"
                    Return blnAns
                End If
            End If

            ' Lithium rules apply only to batteries that are not prototypes or waste and not from
            ' FASTNOTOC. Otherwise blnAns stays False at this point.
            If Me.IsLithiumBattery() And Not Me.LithiumPrototype And Not LithiumWaste And Not Shipment.FromFASTNOTOC Then
                ' Net weight in kg using the 2.205 divisor, as for the package weight. It drives
                ' the 2.5 kg and 5 kg limits below.
                Dim dblKg As Double = Me.NetWeight
                If LCase(NetWeightType) = "lbs" Then
                    dblKg = NetWeight / 2.205
                    dblKg = Round(dblKg, 3)
                End If

                If Shipment.RegType = 1 Or Shipment.RegType = 3 Or Shipment.RegType = 4 Then
                    ' UN3480 and UN3481 are exempt at up to 20 for cells and 100 for batteries.
                    ' For a ModeNum found in "1|4|5|6|8", the limits rise to 60 and 300.
                    If InStr("UN3480|UN3481", Me.UNNum) > 0 And ((Me.LithiumContentCell <= 20 And Me.LithiumContentBattery <= 100) Or (Me.LithiumContentCell <= 60 And Me.LithiumContentBattery <= 300 And InStr("1|4|5|6|8", Shipment.ModeNum) > 0)) Then
                        blnAns = True
                        r_strMsg = "No Shipping Papers Required"
                        ' For ModeNum 2, 3 or 7, the exemption is narrowed further below.
                        If InStr("2|3|7", Shipment.ModeNum) > 0 Then
                            If Me.UNNum = "UN3480" Then
                                ' Any one of these four tests keeps the exemption. For example,
                                ' with a cell content of 2.0, a battery content of 2.0, 3 cells, 1
                                ' battery and 3 kg, all four fail: the first two because 3 > 2.5,
                                ' the last two because 2.0 is not above 2.7. Papers are then
                                ' required and the 1B flag is set.
                                If Me.LithiumCells > 0 And Me.LithiumContentCell <= 2.7 And dblKg <= 2.5 Then
                                    '(11..173.185)
                                ElseIf Me.LithiumBatteries > 0 And Me.LithiumContentBattery <= 2.7 And dblKg <= 2.5 Then
                                    '(11..173.185)
                                ElseIf Me.LithiumContentCell > 2.7 And Me.LithiumCells <= 8 Then
                                    '(11..173.185)
                                ElseIf Me.LithiumContentBattery > 2.7 And Me.LithiumBatteries <= 2 Then
                                    '(11..173.185)
                                Else
                                    blnAns = False
                                    r_strMsg = ""
                                    r_blnIsLithium1B = True
                                End If

                                ' The 1B flag is withdrawn when the net weight exceeds 10 kg.
                                If r_blnIsLithium1B And dblNetWeight > 10 Then
                                    r_blnIsLithium1B = False
                                End If
                                ' An exemption that survived is turned into papers-required with
                                ' the 1B flag when IsFedExAir or IsUPSAir is set. This runs after
                                ' the 10 kg test, so that cap does not clear the flag set here.
                                If blnAns AndAlso (Me.Shipment.IsFedExAir OrElse Me.Shipment.IsUPSAir) Then
                                    blnAns = False
                                    r_strMsg = ""
                                    r_blnIsLithium1B = True
                                End If

                            ElseIf dblKg > 5 AndAlso Me.UNNum = "UN3481" Then
                                blnAns = False
                                r_strMsg = ""
                            End If
                        End If
                    End If

                    ' UN3090 and UN3091 follow the same structure with lower figures: 1 and 2, or
                    ' 5 and 25, with a cell limit of 0.3 and a 1B cap of 2.5 kg.
                    If InStr("UN3090|UN3091", Me.UNNum) > 0 And ((Me.LithiumContentCell <= 1 And Me.LithiumContentBattery <= 2) Or (Me.LithiumContentCell <= 5 And Me.LithiumContentBattery <= 25 And InStr("1|4|5|6|8", Shipment.ModeNum) > 0)) Then
                        blnAns = True
                        r_strMsg = "No Shipping Papers Required"
                        If InStr("2|3|7", Shipment.ModeNum) > 0 Then
                            If Me.UNNum = "UN3090" Then
                                If Me.LithiumCells > 0 And Me.LithiumContentCell <= 0.3 And dblKg <= 2.5 Then
                                    '(11..173.185)
                                ElseIf Me.LithiumBatteries > 0 And Me.LithiumContentBattery <= 0.3 And dblKg <= 2.5 Then
                                    '(11..173.185)
                                ElseIf Me.LithiumContentCell > 0.3 And Me.LithiumCells <= 8 Then
                                    '(11..173.185)
                                ElseIf Me.LithiumContentBattery > 0.3 And Me.LithiumBatteries <= 2 Then
                                    '(11..173.185)
                                Else
                                    blnAns = False
                                    r_strMsg = ""
                                    r_blnIsLithium1B = True
                                End If

                                If r_blnIsLithium1B And dblNetWeight > 2.5 Then
                                    r_blnIsLithium1B = False
                                End If
                                If blnAns AndAlso (Me.Shipment.IsFedExAir OrElse Me.Shipment.IsUPSAir) Then
                                    blnAns = False
                                    r_strMsg = ""
                                    r_blnIsLithium1B = True
                                End If

                            ElseIf dblKg > 5 AndAlso Me.UNNum = "UN3091" Then
                                blnAns = False
                                r_strMsg = ""
                            End If
                        End If
                    End If

                    ' Applied after both blocks: UN3090 or UN3480 in a package over 30 kg needs
                    ' papers. The 1B flag is left as it was.
                    If blnAns AndAlso (InStr("UN3090|UN3480", Me.UNNum) > 0 And dblPackWeight > 30) Then
                        blnAns = False
                        r_strMsg = ""
                    End If

                ElseIf Shipment.RegType = 2 Then
                    ' In this branch the AirCargo code is used for bulk shipments and the NonBulk
                    ' code otherwise.
                    Dim strClass As String = IIf(Me.ShipBulk, Me.AirCargo, Me.NonBulk)

                    ' Codes 965 to 967 follow the UN3480 and UN3481 rules, but with only the 20
                    ' and 100 tier and no mode-dependent higher limits.
                    If (InStr("965|966|967", strClass) > 0 And Me.LithiumContentCell <= 20 And Me.LithiumContentBattery <= 100) Then
                        blnAns = True
                        r_strMsg = "No Shipping Papers Required"
                        If strClass = "965" Then
                            If LithiumCells > 0 And Me.LithiumContentCell <= 2.7 And dblKg <= 2.5 Then
                                '(11..173.185)
                            ElseIf Me.LithiumBatteries > 0 And Me.LithiumContentBattery <= 2.7 And dblKg <= 2.5 Then
                                '(11..173.185)
                            ElseIf Me.LithiumContentCell > 2.7 And Me.LithiumCells <= 8 Then
                                '(11..173.185)
                            ElseIf Me.LithiumContentBattery > 2.7 And Me.LithiumBatteries <= 2 Then
                                '(11..173.185)
                            Else
                                blnAns = False
                                r_strMsg = ""
                                r_blnIsLithium1B = True
                            End If

                            If r_blnIsLithium1B And dblNetWeight > 10 Then
                                r_blnIsLithium1B = False
                            End If

                            ' For these two company IDs, the 1B flag is cleared. The carrier check
                            ' below can still set it again.
                            If Sys.objSecurity.CompanyID = "EVVONIX" Or Sys.objSecurity.CompanyID = "EVVONIXSTORES" Then
                                r_blnIsLithium1B = False
                            End If

                            If blnAns AndAlso (Me.Shipment.IsFedExAir OrElse Me.Shipment.IsUPSAir) Then
                                blnAns = False
                                r_strMsg = ""
                                r_blnIsLithium1B = True
                            End If
                        ElseIf dblKg > 5 AndAlso (strClass = "966" Or strClass = "967") Then
                            blnAns = False
                            r_strMsg = ""
                        End If
                    End If

                    ' Codes 968 to 970 follow the UN3090 and UN3091 rules with the 1 and 2 limits.
                    If (InStr("968|969|970", strClass) > 0 And Me.LithiumContentCell <= 1 And Me.LithiumContentBattery <= 2) Then
                        blnAns = True
                        r_strMsg = "No Shipping Papers Required"
                        If strClass = "968" Then
                            If Me.LithiumCells > 0 And Me.LithiumContentCell <= 0.3 And dblKg <= 2.5 Then
                                '(11..173.185)
                            ElseIf Me.LithiumBatteries > 0 And Me.LithiumContentBattery <= 0.3 And dblKg <= 2.5 Then
                                '(11..173.185)
                            ElseIf Me.LithiumContentCell > 0.3 And Me.LithiumCells <= 8 Then
                                '(11..173.185)
                            ElseIf Me.LithiumContentBattery > 0.3 And Me.LithiumBatteries <= 2 Then
                                '(11..173.185)
                            Else
                                blnAns = False
                                r_strMsg = ""
                                r_blnIsLithium1B = True
                            End If

                            If r_blnIsLithium1B And dblNetWeight > 2.5 Then
                                r_blnIsLithium1B = False
                            End If
                            If blnAns AndAlso (Me.Shipment.IsFedExAir OrElse Me.Shipment.IsUPSAir) Then
                                blnAns = False
                                r_strMsg = ""
                                r_blnIsLithium1B = True
                            End If

                        ElseIf dblKg > 5 AndAlso (strClass = "969" Or strClass = "970") Then
                            blnAns = False
                            r_strMsg = ""
                        End If
                    End If

                    ' Further limits apply only to an exemption still standing when the shipper or
                    ' customer country is USA.
                    If blnAns And (Me.Shipment.CustomerCountry = "USA" Or Me.Shipment.CompanyCountry = "USA") Then
                        If Me.LithiumSize = 1 Then
                            ' With LithiumSize 1 and LithiumPosition 1 on a passenger aircraft,
                            ' the exemption holds only up to 5 kg and not for UN3090 or UN3480.
                            If Me.LithiumPosition = 1 And Me.PassengerAirCraft() Then
                                If dblKg <= 5 And UNNum <> "UN3090" And UNNum <> "UN3480" Then
                                    blnAns = True
                                    r_strMsg = "No Shipping Papers Required"
                                Else
                                    blnAns = False
                                    r_strMsg = ""
                                End If
                            End If
                        End If

                        ' Codes 967 and 970 lose the exemption when there are more than 12
                        ' batteries or more than 24 cells and the package is over 30 kg.
                        If blnAns AndAlso (Shipment.RegType = 2 And (Me.LithiumBatteries > 12 Or Me.LithiumCells > 24) And dblPackWeight > 30 And (strClass = "967" Or strClass = "970")) Then
                            blnAns = False
                            r_strMsg = ""
                        End If
                    End If
                End If
            End If
        End If

        Return blnAns

    End Function

    ''' <summary>
    ''' Returns whether the Special column carries an authorization code for the shipment's RegType.
    ''' A Forbidden item on certain modes is always counted as authorized.
    ''' </summary>
    Public Function GetAuth() As Boolean

        '*** checks special prov column in table for auth
        '*** compares the boolean returned here with auth in package/SP.
        Dim intLoop As Integer
        ' Upper bound 7, so this array holds eight codes, indexed 0 to 7.
        Dim strAuth(7) As String
        Dim blnAns As Boolean

        ' Any RegType other than 1 to 4 leaves blnAns False until the Forbidden check.
        Select Case Shipment.RegType
            Case 1
                ' Matches 340 in any position of the comma list.
                blnAns = InStr("," & Replace(Special, " ", "") & ",", ",340,") > 0
            Case 2
                ' A code matches when it is followed by a comma anywhere in Special, or when
                ' Special equals it exactly. Spaces are not stripped here, unlike the other cases.
                blnAns = InStr(Special, "A2,") > 0 Or Special = "A2"   'IATA
                blnAns = blnAns Or InStr(Special, "A106,") > 0 Or Special = "A106"   'IATA
                blnAns = blnAns Or InStr(Special, "A133,") > 0 Or Special = "A133"
                blnAns = blnAns Or InStr(Special, "A176,") > 0 Or Special = "A176"   'IATA
                ' A176 also matches as the last code of a list.
                blnAns = blnAns Or Right(Special, 4) = "A176"   'IATA
                blnAns = blnAns Or HazmatID = 1885
                ' And binds tighter than Or, so A1 counts only when ModeNum is 2 and ModeID is not
                ' 12.
                blnAns = blnAns Or (InStr(Special, "A1,") > 0 Or Special = "A1") And Shipment.ModeNum = 2 And Shipment.ModeID <> 12
                ' A183 forces True only for items that are not lithium batteries.
                If Not IsLithiumBattery() And (InStr(Special, "A183,") > 0 Or Special = "A183") Then
                    blnAns = True
                End If
            Case 3, 4
                strAuth(0) = "16"
                strAuth(1) = "76"
                strAuth(2) = "179"
                strAuth(3) = "272"
                strAuth(4) = "278"   'TC
                strAuth(5) = "288"   'CTAC ID4791
                strAuth(6) = "266"
                strAuth(7) = "924"
                '*** Added NESHAP IMDG (924)

                For intLoop = 0 To UBound(strAuth)
                    ' Spaces are removed and the list is wrapped in commas, so a code matches in
                    ' any position. For example, "76, 288" matches 76 and 288.
                    blnAns = InStr("," & Replace(Special, " ", "") & ",", "," & strAuth(intLoop) & ",") > 0
                    ' Code 179 counts only when ShipMarine is True. The RegType test always holds
                    ' inside this Case.
                    If strAuth(intLoop) = "179" And (Shipment.RegType = 3 Or Shipment.RegType = 4) And ShipMarine = False Then
                        blnAns = False
                    End If
                    If blnAns Then
                        Exit For
                    End If
                Next intLoop
        End Select

        ' A Forbidden item counts as authorized for RegType 2 or ModeNum 2 or 3, whatever the
        ' Special codes say.
        If Forbidden And (Shipment.RegType = 2 Or Shipment.ModeNum = 2 Or Shipment.ModeNum = 3) Then
            blnAns = True
        End If

        Return blnAns

    End Function

    Public Function ForbiddenByAircraft() As Boolean

        ' Uses the same ModeNum 2 or 3 test as the Forbidden override in GetAuth, but without the
        ' RegType 2 case.
        Return Forbidden And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3)

    End Function

End Class
