Option Strict Off
Option Explicit On

Imports CyraFen.clsGlobals
Imports VB = Microsoft.VisualBasic

Partial Public Class clsChemical


   'LIST ALL PUBLIC VARIABLES

   ''ADDED 4/19/12 to store air cargo IGL

   ''Added 01/20/12 to store LTD QTY for shipment level.

   ''Added 4/16/12

   Public Function GetSubNumber() As String
      'Purpose:  This function is to get the class number of the sub risk label

      Dim strSQL As String 'SQL statement string
      Dim arsHazChemPack As CommonDBLayer.Arrayset 'local Arrayset variable
      ' Stays "" when the query fails or returns no row.
      Dim strSubNum As String = "" 'Return value

      'Initialize array set
      arsHazChemPack = Nothing

      ' Label 15 maps to class "1" without a database query. Under Option Strict Off the integer 1
      ' is converted implicitly to the string "1".
      If SubRisk = 15 Then
         strSubNum = 1
      Else
         'Build sql statement to get the class of the sub risk label
         strSQL = "SELECT Class from Labels_Classes where RegType = " & Shipment.RegType & " and LabelID = " & SubRisk
         'Call to get data
         If Sys.objHazCommonDB.OpenArraySet(strSQL, arsHazChemPack) = True Then
            'See if anything in set
            If arsHazChemPack.IsEmptySet = False Then
               strSubNum = CStr(arsHazChemPack.DefField("Class").Value)


            End If
         End If
      End If
      'Return the sub risk number
      GetSubNumber = strSubNum

   End Function


   Public Function GetClosedCup() As Boolean
      ' True only for mode IDs 301 or 303, and only when class 3 is the primary class or either
      ' subsidiary.
      If (Shipment.ModeID = 301 Or Shipment.ModeID = 303) And (ClassDOT = "3" Or Subsidiary1 = "3" Or Subsidiary2 = "3") Then
         Return True
      Else
         Return False
      End If
   End Function

   ''' <summary>
   ''' r_strMsg is set only on branches that decide the result. r_blnIsLithium1B is set True only by
   ''' the lithium paths below.
   ''' </summary>
   Public Function NoShippingPapers(Optional ByRef r_strMsg As String = "", Optional ByRef r_blnIsLithium1B As Boolean = False) As Boolean
      Dim blnOverPacked As Boolean
      Dim blnRSPExc As Boolean

      Dim blnFlammableLiquidExc As Boolean
      Dim blnCombustibleLiquidExc As Boolean
      Dim dblPkgWeight As Double
      Dim dblNetWeight As Double
      Dim dblLithiumNetWeight As Double

      NoShippingPapers = False

      SetPlackards(blnOverPacked, blnRSPExc, blnFlammableLiquidExc, blnCombustibleLiquidExc, Shipment.CompanyLTDQTY)

      dblPkgWeight = Package.Weight
      If LCase(Package.WeightType) = "lbs" Then
         ' Example: 66.15 lbs / 2.205 = 30 kg, rounded to 3 decimals before the 30 kg and 100 kg
         ' tests below.
         dblPkgWeight = Package.Weight / 2.205 'convert to Kg
         dblPkgWeight = Utility.Round(dblPkgWeight, 3)
      End If

      ' Any NetWeightType other than exactly "kg", in that case, is treated as pounds. Example: 10
      ' gives 4.536.
      dblNetWeight = NetWeight * IIf(NetWeightType = "kg", 1, 0.4536)

      ' The first matching branch wins. Branches that set True also set the message, and the
      ' result stays False when nothing matches.
      If Package.Excepted And Not (Shipment.ModeNum = 9) Then
         NoShippingPapers = True
         r_strMsg = "No Shipping Papers Required"

      ElseIf ClassDOT = "7" And RadioActiveExceptions And Shipment.RegType = 1 Then  'radioactive excepted quantity
         NoShippingPapers = True
         r_strMsg = "No Shipping Papers Required"

      ElseIf Shipment.RegType = 2 And (NonBulk = "650" Or AirCargo = "650") Then 'The bio material is not reportable since we not are shipping bulk anymore.
         NoShippingPapers = True
         r_strMsg = "No Shipping Papers Required"

      ElseIf Shipment.RegType = 2 And (NonBulk = "959" Or AirCargo = "959") Then 'The Combination package is not reportable since we will not ship it any longer. 7/4/14
         NoShippingPapers = True
         r_strMsg = "No Shipping Papers Required"


      ElseIf Shipment.RegType = 2 And HazmatID = 6409 Then
         ' UN3091 Lithium Batteries, Contained in Equipment only, 1 cell/battery, 8 grams LN per battery, HQ 3
         NoShippingPapers = True
         r_strMsg = "No Shipping Papers Required"

      ElseIf Shipment.RegType = 2 And IsSpecialProvUsed("A67") And (Shipment.CompanyCountry = "USA" Or Shipment.CustomerCountry = "USA") Then 'If Special provision A67, rather than IATA packing instructions Class 9, in excepted quantitiy 2.5 kg. Contact IATA for clarification.
         NoShippingPapers = True
         r_strMsg = "No Shipping Papers Required"
      ElseIf Shipment.RegType = 2 And IsEnvHazAndNotRegulated() Then 'if a shipment is ENV HaZ and no special requirments then it does not need documents.
         NoShippingPapers = True
         r_strMsg = "No Shipping Papers Required"
      ElseIf RadioActiveExceptions Then ' 7/1/2013
         NoShippingPapers = True
         r_strMsg = "No Shipping Papers Required"

      Else
         If Shipment.RegType = 3 Or Shipment.RegType = 4 Then
            If m_lngHazMatID = 3522 Or m_lngHazMatID = 5938 Then
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               ' Exit Function returns True at once, so the lithium checks never run for these
               ' cases.
               Exit Function
            ElseIf UNNum = "UN3496" And dblPkgWeight < 100 Then
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               Exit Function
            End If
         End If

         If Shipment.RegType = 1 Then 'TFS # 8959 7/25/2016 IATA changes
            If m_lngHazMatID = 5047 Or m_lngHazMatID = 6103 Then
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               Exit Function
            ElseIf m_lngHazMatID = 1344 Then
               ' HazMatID 1344 always needs papers under RegType 1. Leaving here skips the
               ' remaining exemptions and every lithium check.
               NoShippingPapers = False
               Exit Function
            ElseIf Package.Ship1734 Then
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               Exit Function
            ElseIf (Shipment.ModeNum = 6 Or Shipment.ModeNum = 5 Or Shipment.ModeNum = 8) And UNNum = "NONE" Then
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               Exit Function
            ElseIf (Shipment.ModeNum = 6 Or Shipment.ModeNum = 5 Or Shipment.ModeNum = 8) And UNNum = "UN1845" Then
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               Exit Function
            ElseIf ShipExc And Exceptions = "173.134" Then
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               Exit Function
            ElseIf ShipExc And Shipment.UseIDLabelLTDQTY And LTDQTY = "LTD QTY" And (Not ShipMarine And Not HazardousWaste And RQ <> "RQ") And Not (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7 Or Shipment.ModeNum = 9) And UNNum <> "ID8000" Then 'exclude radioactive and marine pullutant
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               Exit Function
            ElseIf ShipExc And Exceptions = "173.159a" Then
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               Exit Function
            ElseIf ShipExc And Exceptions = "173.186" Then
               NoShippingPapers = True
               r_strMsg = "No Shipping Papers Required"
               Exit Function
            End If
         End If

         ' Prototype, waste and FromFASTNOTOC lithium never get a lithium exemption here.
         If IsLithiumBattery() And Not LithiumPrototype And Not LithiumWaste And Not Shipment.FromFASTNOTOC Then
            ' Only "lbs" in any letter case is converted. Every other unit is taken as kg, so this
            ' can differ from dblNetWeight for the same input.
            dblLithiumNetWeight = NetWeight
            If LCase(NetWeightType) = "lbs" Then
               dblLithiumNetWeight = NetWeight / 2.205 'convert to Kg
               dblLithiumNetWeight = Utility.Round(dblLithiumNetWeight, 3)
            End If

            If Shipment.RegType = 1 Or Shipment.RegType = 3 Or Shipment.RegType = 4 Then 'Us domestic and Mexico
               'Bare cells UN3480
               If (InStr("|UN3480|UN3481|", "|" & UNNum & "|")) > 0 Then
                  ' The first pair of limits applies in every mode. The wider pair (cell up to 60,
                  ' battery up to 300) applies only in modes 1, 4, 5, 6 and 8. Example: cell 30
                  ' with battery 200 is exempt in mode 4 but not in mode 2.
                  If (LithiumContentCell <= 20 And LithiumContentBattery <= 100) Or (LithiumContentCell <= 60 And LithiumContentBattery <= 300 And InStr("1|4|5|6|8", Shipment.ModeNum) > 0) Then 'ICAO packing instruction 965 Section IA & IB amount of net lithium sections for mode 1, 4, 5, 6 and 8 exempt from hazmat documentation when the amount is reached.
                     NoShippingPapers = True 'limit is met declare as exempt
                     r_strMsg = "No Shipping Papers Required"
                     ' Modes 2, 3 and 7 are not in the "1|4|5|6|8" list, so here only the tighter
                     ' limits (cell 20, battery 100) can have passed; the checks below narrow the
                     ' exemption further.
                     If InStr("2|3|7", Shipment.ModeNum) > 0 Then 'for Con Fwy, Ex Fwy and Rail no more than 2.5 Kg portable electronic devices.
                        If UNNum = "UN3480" Then
                           ' Order matters: the two "small content within 2.5 kg" tests run before
                           ' the count-only tests, so a package with cell content over 2.7 is
                           ' judged by cell count alone (8 or fewer), whatever its weight.
                           If LithiumCells > 0 And LithiumContentCell <= 2.7 And dblLithiumNetWeight <= 2.5 Then
                              NoShippingPapers = True 'Exempt.
                           ElseIf LithiumBatteries > 0 And LithiumContentBattery <= 2.7 And dblLithiumNetWeight <= 2.5 Then
                              NoShippingPapers = True 'Exempt.
                           ElseIf LithiumContentCell > 2.7 And LithiumCells <= 8 Then
                              NoShippingPapers = True 'Exempt.
                           ElseIf LithiumContentBattery > 2.7 And LithiumBatteries <= 2 Then
                              NoShippingPapers = True 'Exempt.
                           Else
                              NoShippingPapers = False 'Hazmat documentation does not qualify shipment to be exempt.
                              r_strMsg = ""
                              r_blnIsLithium1B = True
                           End If
                           ' The 1B flag survives only up to 10 kg of net weight (dblNetWeight,
                           ' not the lithium weight). The UN3090 and PI 968 paths use 2.5 kg
                           ' instead.
                           If r_blnIsLithium1B And dblNetWeight > 10 Then 'US GOV regulation it is allow only 10 lithium metal batteries per package.
                              r_blnIsLithium1B = False
                           End If
                           'Added 8/19/2020 for FEDEX and UPS A/C changes for the Section II of Lithium.
                           If NoShippingPapers Then
                              ' When either carrier air flag is set, the exemption reached above
                              ' is always withdrawn and the package is marked 1B.
                              If Shipment.IsFedExAir OrElse Shipment.IsUPSAir Then
                                 NoShippingPapers = False
                                 r_strMsg = ""
                                 r_blnIsLithium1B = True 'allow only one package
                              End If
                           End If
                           'End Lithium A/C changes
                        ElseIf dblLithiumNetWeight > 5 AndAlso UNNum = "UN3481" Then 'If the weight > = 5 Kg. then is passenger aircraft not allow.
                           NoShippingPapers = False
                           r_strMsg = ""
                        End If
                     End If
                  End If
               End If
               'Cells packed with equipment UN3090
               If (InStr("UN3090|UN3091", UNNum)) > 0 Then
                  ' Same pattern as UN3480: cell 1 / battery 2 in any mode, or cell 5 / battery 25
                  ' only in modes 1, 4, 5, 6 and 8.
                  If (LithiumContentCell <= 1 And LithiumContentBattery <= 2) Or (LithiumContentCell <= 5 And LithiumContentBattery <= 25 And InStr("1|4|5|6|8", Shipment.ModeNum) > 0) Then 'ICAO packing instruction 968B Key. IA & IB amount of net lithium sections for mode 1, 4, 5, 6 and 8 exempt from hazmat documentation when the amount is reached.
                     NoShippingPapers = True 'limit is met declare as exempt
                     r_strMsg = "No Shipping Papers Required"
                     ' As with UN3480, modes 2, 3 and 7 reach this point only through the first
                     ' pair of limits (cell 1, battery 2).
                     If InStr("2|3|7", Shipment.ModeNum) > 0 Then 'for Con Fwy, Ex Fwy and Rail no more than 2.5 Kg portable electronic devices.
                        If UNNum = "UN3090" Then
                           If LithiumCells > 0 And LithiumContentCell <= 0.3 And dblLithiumNetWeight <= 2.5 Then
                              NoShippingPapers = True 'Exempt.
                           ElseIf LithiumBatteries > 0 And LithiumContentBattery <= 0.3 And dblLithiumNetWeight <= 2.5 Then
                              NoShippingPapers = True 'Exempt.
                           ElseIf LithiumContentCell > 0.3 And LithiumCells <= 8 Then
                              NoShippingPapers = True 'Exempt.
                           ElseIf LithiumContentBattery > 0.3 And LithiumBatteries <= 2 Then
                              NoShippingPapers = True 'Exempt.
                           Else
                              NoShippingPapers = False 'Hazmat Documentation does not qualify shipment to be exempt.
                              r_strMsg = ""
                              r_blnIsLithium1B = True
                           End If
                           If r_blnIsLithium1B And dblNetWeight > 2.5 Then 'US GOV regulation it is allow only 10 lithium metal batteries per package.
                              r_blnIsLithium1B = False
                           End If

                           'Added 8/19/2020 for FEDEX and UPS A/C changes for the Section II of Lithium
                           If NoShippingPapers Then
                              If Shipment.IsFedExAir OrElse Shipment.IsUPSAir Then
                                 NoShippingPapers = False
                                 r_strMsg = ""
                                 r_blnIsLithium1B = True 'allow only one package
                              End If
                           End If
                           'End Lithium A/C changes
                        ElseIf dblLithiumNetWeight > 5 AndAlso UNNum = "UN3091" Then 'If the weight > = 5 Kg. then is passenger aircraft not allow.
                           NoShippingPapers = False
                           r_strMsg = ""
                        End If
                     End If
                  End If
               End If
               ' This runs after both the UN3480/UN3481 and UN3090/UN3091 blocks and does not test
               ' the mode. Example: a 70 lbs package is 31.746 kg, which is over 30 and loses the
               ' exemption.
               If NoShippingPapers Then 'If some lithium is exempt.
                  If InStr("UN3090|UN3480", UNNum) > 0 And dblPkgWeight > 30 Then 'no more than 30 Kg GW apply only for mode 2, 3 and 7
                     NoShippingPapers = False 'if shipped domestically mode 1 is not exempt.
                     r_strMsg = ""
                  End If
               End If
            ElseIf Shipment.RegType = 2 Then
               Dim strLithiumNumKey As String

               ' For bulk shipments the air cargo instruction is used as the key; otherwise the
               ' non-bulk one is used.
               strLithiumNumKey = IIf(ShipBulk, AirCargo, NonBulk)
               If InStr("965|966|967", strLithiumNumKey) > 0 Then
                  If LithiumContentCell <= 20 And LithiumContentBattery <= 100 Then 'ICAO packing instruction 965 Section IA & IB five package per shipping for PI965 IA and ten package per shipping for PI965 IB.
                     NoShippingPapers = True 'pack in excepted quantity.
                     r_strMsg = "No Shipping Papers Required"
                     If strLithiumNumKey = "965" Then 'no more than 2.5 Kg portable electronic devices.
                        If LithiumCells > 0 And LithiumContentCell <= 2.7 And dblLithiumNetWeight <= 2.5 Then
                           NoShippingPapers = True 'Exempt.
                        ElseIf LithiumBatteries > 0 And LithiumContentBattery <= 2.7 And dblLithiumNetWeight <= 2.5 Then
                           NoShippingPapers = True 'Exempt.
                        ElseIf LithiumContentCell > 2.7 And LithiumCells <= 8 Then
                           NoShippingPapers = True 'Exempt.
                        ElseIf LithiumContentBattery > 2.7 And LithiumBatteries <= 2 Then
                           NoShippingPapers = True 'Exempt.
                        Else
                           NoShippingPapers = False 'Hazmat Documentation does not qualify shipment to be exempt.
                           r_strMsg = ""
                           r_blnIsLithium1B = True
                        End If
                        If r_blnIsLithium1B And dblNetWeight > 10 Then 'US GOV regulation it is allow only 10 lithium metal batteries per package.
                           r_blnIsLithium1B = False
                        End If

                        ' For these two company IDs the 1B flag is always cleared at this point,
                        ' although the carrier air check below can set it again.
                        If Sys.objSecurity.CompanyID = "EVVONIX" Or Sys.objSecurity.CompanyID = "EVVONIXSTORES" Then
                           r_blnIsLithium1B = False
                        End If

                        'Added 8/19/2020 for FEDEX and UPS A/C changes for the Section II of Lithium
                        If NoShippingPapers Then
                           If Shipment.IsFedExAir OrElse Shipment.IsUPSAir Then
                              NoShippingPapers = False
                              r_strMsg = ""
                              r_blnIsLithium1B = True 'allow only one package
                           End If
                        End If
                        'End Lithium A/C changes
                     ElseIf dblLithiumNetWeight > 5 AndAlso (strLithiumNumKey = "966" Or strLithiumNumKey = "967") Then 'If the weigh > = 5 Kg. then is passenger aircraft is allow.
                        NoShippingPapers = False
                        r_strMsg = ""
                     End If
                  End If
               End If
               If InStr("968|969|970", strLithiumNumKey) > 0 Then
                  If LithiumContentCell <= 1 And LithiumContentBattery <= 2 Then 'ICAO packing instruction Key.968 Section IA & IB hundrend package per shipping
                     NoShippingPapers = True 'pack in excepted quantity.
                     r_strMsg = "No Shipping Papers Required"
                     If strLithiumNumKey = "968" Then 'no more than 2.5 Kg portable electronic devices.
                        If LithiumCells > 0 And LithiumContentCell <= 0.3 And dblLithiumNetWeight <= 2.5 Then
                           NoShippingPapers = True 'Exempt.
                        ElseIf LithiumBatteries > 0 And LithiumContentBattery <= 0.3 And dblLithiumNetWeight <= 2.5 Then
                           NoShippingPapers = True 'Exempt.
                        ElseIf LithiumContentCell > 0.3 And LithiumCells <= 8 Then
                           NoShippingPapers = True 'Exempt.
                        ElseIf LithiumContentBattery > 0.3 And LithiumBatteries <= 2 Then
                           NoShippingPapers = True 'Exempt.
                        Else
                           NoShippingPapers = False 'Hazmat Documentation does not qualify shipment to be exempt.
                           r_strMsg = ""
                           r_blnIsLithium1B = True
                        End If
                        If r_blnIsLithium1B And dblNetWeight > 2.5 Then 'US GOV regulation it is allow only 10 lithium metal batteries per package.
                           r_blnIsLithium1B = False
                        End If

                        'Added 8/19/2020 for FEDEX and UPS A/C changes for the Section II of Lithium
                        If NoShippingPapers Then
                           If Shipment.IsFedExAir OrElse Shipment.IsUPSAir Then
                              NoShippingPapers = False
                              r_strMsg = ""
                              r_blnIsLithium1B = True 'allow only one package
                           End If
                        End If
                        'End Lithium A/C changes
                     ElseIf dblLithiumNetWeight > 5 AndAlso (strLithiumNumKey = "969" Or strLithiumNumKey = "970") Then
                        NoShippingPapers = False
                        r_strMsg = ""

                     End If
                  End If
               End If

               'There is a limit to how many lithium batteries you can pack in a pallet
               If NoShippingPapers And ((Shipment.CustomerCountry = "USA") Or (Shipment.CompanyCountry = "USA")) Then
                  If LithiumSize = 1 Then
                     ' With position 1 on a passenger aircraft, UN3090 and UN3480 always need
                     ' papers, and the others need them when they are over 5 kg.
                     If LithiumPosition = 1 And PassengerAirCraft() Then
                        If dblLithiumNetWeight <= 5 And UNNum <> "UN3090" And UNNum <> "UN3480" Then
                           NoShippingPapers = True
                           r_strMsg = "No Shipping Papers Required"
                        Else
                           NoShippingPapers = False
                           r_strMsg = ""
                        End If
                     End If
                  End If
                  If NoShippingPapers = True Then
                     ' Even an exempt PI 967 or 970 package loses the exemption when it has more
                     ' than 12 batteries or more than 24 cells and weighs over 30 kg.
                     If Shipment.RegType = 2 And (LithiumBatteries > 12 Or LithiumCells > 24) And dblPkgWeight > 30 And (strLithiumNumKey = "967" Or strLithiumNumKey = "970") Then
                        NoShippingPapers = False
                        r_strMsg = ""
                     End If
                  End If
               End If
            End If
         End If

      End If

   End Function

   Public Function GetAuth() As Boolean
      ' Eight codes, indexes 0 through 7.
      Dim arrSTCC(7) As String
      Dim blnSpecial As Boolean

      blnSpecial = False
      If Shipment.RegType = 1 Then
         blnSpecial = (InStr("," & Replace(Special, " ", "") & ",", ",340,") > 0)
      ElseIf Shipment.RegType = 2 Then
         ' In VB, And binds tighter than Or, so the ModeNum = 2 and ModeID <> 12 conditions limit
         ' only the A1 clause; the A2, A106, A133, A176 and HazmatID 1885 clauses apply in every
         ' mode.
         blnSpecial = (InStr(Special, "A2,") > 0 Or (Special = "A2")) Or (InStr(Special, "A106,") > 0 Or (Special = "A106")) Or (InStr(Special, "A133,") > 0 Or (Special = "A133")) Or (InStr(Special, "A176,") > 0 Or (Special = "A176")) Or (Right(Special, 4) = "A176") Or HazmatID = 1885 Or (InStr(Special, "A1,") > 0 Or (Special = "A1")) And (Shipment.ModeNum = 2) And Shipment.ModeID <> 12 'Because of the changes on Special Provisions not every HazChem with A1 anymore is forbidden for passenger aircrafts, so its showing a message even they can ship on passenger aircraft; just forbidden for cargo aircraft. 
         ' A183 requires authorization only when the item is not a lithium battery.
         If Not IsLithiumBattery() And (InStr(Special, "A183,") > 0 Or (Special = "A183")) Then
            blnSpecial = True 'We do not prohibited Lithium Battery.
         End If

      ElseIf Shipment.RegType = 3 Or Shipment.RegType = 4 Then
         arrSTCC(0) = "16" 'changes for US Canada, and Mexico
         arrSTCC(1) = "76"
         arrSTCC(2) = "179"
         arrSTCC(3) = "272"
         arrSTCC(4) = "278"
         arrSTCC(5) = "288"
         arrSTCC(6) = "266"
         arrSTCC(7) = "924"

         Dim i As Integer
         For i = 0 To UBound(arrSTCC)
            ' Spaces are removed and the list is wrapped in commas, so a code matches in any
            ' position of the comma list.
            blnSpecial = (InStr("," & Replace(Special, " ", "") & ",", "," & arrSTCC(i) & ",") > 0)

            ' Code 179 never counts unless ShipMarine is set.
            If arrSTCC(i) = "179" And (Shipment.RegType = 3 Or Shipment.RegType = 4) And Not ShipMarine Then
               blnSpecial = False
            End If
            ' The loop stops at the first code that matches; otherwise blnSpecial keeps the result
            ' for the last code.
            If blnSpecial Then Exit For
         Next
      End If
      ' Forbidden overrides every result above for RegType 2 and for modes 2 and 3.
      If Forbidden And (Shipment.RegType = 2 Or Shipment.ModeNum = 2 Or Shipment.ModeNum = 3) Then
         blnSpecial = True
      End If
      GetAuth = blnSpecial
   End Function

   Public Function ForbiddenByAircraft() As Boolean
      ' This is the same Forbidden test as in GetAuth, but without the RegType 2 case.
      ForbiddenByAircraft = (Forbidden And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3))
   End Function


End Class
