' Validates one hazardous-material chemical in one package of a shipment against regulation,
' carrier and mode rules, returning False with a message in a ByRef string when a rule fails.
' ShipmentValidate is the entry point: it runs ValidChemical, ValidChemical2, ValidOrganic,
' ValidLithiumBatteries, ValidRQ and ValidPackage in that order and stops at the first that fails.
' ValidChemical walks a nested If/Else chain over class, UN number, mode restrictions and database
' flags, while PackageFilled checks quantities, weights, packing instructions and package IDs for
' the same chemical and package. All methods read and sometimes change the shared Chemical,
' Package and Shipment objects, so a validation pass can alter units, weights and flags as well as
' report on them.
Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer
Imports System.Math
Imports CommonSystem

Partial Public Class clsValidShip

    ''' <summary>
    ''' Runs every quantity, weight and packing check rather than stopping at the first failure.
    ''' Each failing check clears blnReturn, and most assign their message to r_strError, replacing
    ''' earlier text, so the returned message is the last one assigned; the TDG line and the
    ''' exception note append instead. Only the explosive-weight test below cuts the pass short, by
    ''' skipping the whole Else branch.
    ''' </summary>
    Private Function PackageFilled(ByRef r_strError As String) As Boolean

        Dim blnReturn As Boolean = True

        ' 133 You hav specified more material than the total item(s) within this package and overpack specified!

        If Sys.objSecurity.Flags <> "FASTNOTOC" Then
            ' When the security flags equal "FASTNOTOC" this test is skipped, so a zero or
            ' negative InnerQty passes.
            If Chemical.InnerQty <= 0 Then
                r_strError = GetErrorDesc(Sys, 24, "") & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If
        End If


        ' Zero quantity passes here; only a negative quantity fails.
        If Chemical.Qty < 0 Then
            r_strError = GetErrorDesc(Sys, 25, "") & Chemical.ChemicalTag() & vbCr
            blnReturn = False
        End If

        ' A positive quantity needs a weight when the chemical requires one, or when its DOT class
        ' starts with "1" under RegType 2. IATA explosives are left out because the next test
        ' reports them with message 158.
        If Chemical.Qty > 0 And Chemical.Weight <= 0 And ((Chemical.WeightRequired) Or (Left(Chemical.ClassDOT, 1) = "1" And Shipment.RegType = 2)) And Chemical.IATA_Explosive = False Then
            ' 31 You do not have a weight associated with that material in that package!
            r_strError = GetErrorDesc(Sys, 31, "") & Chemical.ChemicalTag() & vbCr
            blnReturn = False
        End If

        ' An IATA explosive without weight reports 158 and skips every remaining check in the Else
        ' branch, so packing, unit and package errors for that chemical are not reported in the
        ' same pass.
        If Chemical.IATA_Explosive = True And Chemical.Weight <= 0 Then
            ' 158 Explosives require a weight!
            r_strError = GetErrorDesc(Sys, 158, "") & Chemical.ChemicalTag() & vbCr
            blnReturn = False

        Else

            ' Overpack weight is demanded only when the package is overpacked and its overpack
            ' markings text is not empty.
            If Chemical.Qty > 0 And Chemical.Weight <= 0 And Chemical.WeightRequiredForOverpack() And Package.OverPacked And Len(Package.OverPackMarkings) > 0 Then
                ' 31 You do not have a weight associated with that material in that package!
                r_strError = GetErrorDesc(Sys, 31, "") & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If

            ' 75 Instructions on Packing/IBC/Tank/LTD QTY are required when shipping by sea!
            If Shipment.RegType = 3 And Len(Trim(Chemical.IMOInstruction)) = 0 And Chemical.IMOLTDQTY = False And Package.Excepted = False Then
                r_strError = GetErrorDesc(Sys, 75, "") & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If

            ' RegType 4 applies the same rule as RegType 3 but returns two lines: message 75 and
            ' then a TDG line.
            If Shipment.RegType = 4 And Len(Trim(Chemical.IMOInstruction)) = 0 And Chemical.IMOLTDQTY = False And Package.Excepted = False Then
                r_strError = GetErrorDesc(Sys, 75, "") & Chemical.ChemicalTag() & vbCr
                r_strError = r_strError & "A Packing/IBC/Tank/LTD QTY instruction is required for TDG!" & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If

            ' 26 You have not specified the package type that is in that container!
            If Len(Trim(Chemical.InnerPackID)) = 0 Then
                r_strError = GetErrorDesc(Sys, 26, "") & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If

            ' 27 You have not specified the unit of measure for the material in that container!
            If Len(Trim(Chemical.UnitsAbbr)) = 0 Then
                r_strError = GetErrorDesc(Sys, 27, "") & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If

            ' 28 You have not specified an amount of that container in that overpack!
            If Not Shipment.FromFASTNOTOC Then
                ' This uses Shipment.FromFASTNOTOC, not the security flags tested at the top, to
                ' skip the outer quantity requirement.
                If Package.OuterQty <= 0 Then
                    r_strError = GetErrorDesc(Sys, 28, "") & Chemical.ChemicalTag() & vbCr
                    blnReturn = False
                End If
            End If

            ' 29 You have not specified an available package type on the chemical or overpack package you've chosen!
            If Chemical.OuterPackID = 0 Then
                ' An OuterPackID of 0 counts as no package type chosen.
                r_strError = GetErrorDesc(Sys, 29, "") & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If

            ' 30 You have not specified a weight for that overpack!
            If Package.Weight <= 0 And (Shipment.RegType = 1 Or Shipment.RegType = 2 And Shipment.CustomerCountry = "USA") And Not Shipment.Template Then
                ' Because And binds tighter than Or, the condition means RegType 1 in any country,
                ' or RegType 2 with a USA customer; template shipments never need a package
                ' weight.
                r_strError = GetErrorDesc(Sys, 30, "") & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If

            ' Non-battery materials compare total item weight, InnerQty times Weight, with the
            ' package weight converted to pounds at 2.205 per kg and rounded to two places. A 4 kg
            ' package allows 8.82 lb, so 3 items of 3 lb (9 lb) exceed it and fail unless
            ' importing.
            If Not Chemical.IsLithiumBattery Then
                ' 133 You have specified more material than the total item(s) within this package and overpack specified!
                If Chemical.InnerQty * Chemical.Weight > System.Math.Round(Package.Weight * IIf(Package.WeightType = "kg", 2.205, 1.0), 2) Then
                    If Shipment.Importing Then
                        ' When importing, the package weight is raised to fit instead of failing,
                        ' and is stored back in the package's own unit: 4 items of 3.7 lb give
                        ' 4 × 3.7 = 14.8 lb, stored as 14.8 / 2.205 = 6.71 kg.
                        Package.Weight = (Chemical.InnerQty * Chemical.Weight) / IIf(Package.WeightType = "kg", 2.205, 1.0)
                    Else
                        r_strError = GetErrorDesc(Sys, 133, "") & Chemical.ChemicalTag() & vbCr
                        blnReturn = False
                    End If
                End If

            ElseIf Chemical.UNNum <> "UN3090" And Chemical.UNNum <> "UN3480" Then   ' Lithium Batteries
                ' Other lithium batteries compare net weight against package weight, both
                ' converted to pounds, with no rounding and no import adjustment. UN3090 and
                ' UN3480 skip the weight comparison entirely.
                If Chemical.NetWeight * IIf(Chemical.NetWeightType = "kg", 2.205, 1.0) > Package.Weight * IIf(Package.WeightType = "kg", 2.205, 1.0) Then
                    ' 133 You have specified more material than the total item(s) within this package and overpack specified!
                    r_strError = GetErrorDesc(Sys, 133, "") & Chemical.ChemicalTag() & vbCr
                    blnReturn = False
                End If
            End If


            ' 32 FedEx Ground will not accept this material for shipment by Ground.
            If Shipment.ModeNum = 8 And Chemical.FedExSpecial And Package.Ship17313 = False And Package.DOTESPEC = False And Chemical.FedExException = False Then
                ' ModeNum 8 rejects FedExSpecial materials unless the package is marked Ship17313
                ' or DOTESPEC or the chemical carries a FedEx exception, which the next test
                ' handles.
                r_strError = GetErrorDesc(Sys, 32, "") & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If


            ' A FedEx exception material not flagged ShipExc fails, and its note is appended, so a
            ' message set earlier in this pass is kept.
            If Shipment.ModeNum = 8 And Chemical.FedExException = True And Chemical.ShipExc = False Then
                r_strError = r_strError & "Accepted only when packaged under 49CFR 173.150 (c) or (d) and with specific approval through PGH Legal Department!" & Chemical.ChemicalTag() & vbCr
                blnReturn = False
            End If
        End If
        ' True only when no check above cleared blnReturn.
        Return blnReturn
    End Function
    ''' <summary>
    ''' Stops at the first validator returning False, so later ones never run and r_strError holds
    ''' only what the earlier ones wrote. All of them share the same ByRef string, so notes appended
    ''' by a passing validator stay in it. ValidLithiumBatteries is skipped for shipments from
    ''' FASTNOTOC.
    ''' </summary>
    Public Function ShipmentValidate(ByRef r_strErrors As String) As Boolean
        Dim blnReturn As Boolean = True

        If ValidChemical(r_strErrors) = False Then blnReturn = False : GoTo ExitFunction
        If ValidChemical2(r_strErrors) = False Then blnReturn = False : GoTo ExitFunction
        If ValidOrganic(r_strErrors) = False Then blnReturn = False : GoTo ExitFunction
        If Not Shipment.FromFASTNOTOC Then
            If ValidLithiumBatteries(r_strErrors) = False Then blnReturn = False : GoTo ExitFunction
        End If
        If ValidRQ(r_strErrors) = False Then blnReturn = False : GoTo ExitFunction
        If ValidPackage(r_strErrors) = False Then blnReturn = False : GoTo ExitFunction

' Single exit reached either by a failure's GoTo or after every validator has passed.
ExitFunction:
        Return blnReturn

    End Function

    ''' <summary>
    ''' Checks the chemical against the shipment's regulation type and mode. Rules are nested so
    ''' each Else runs only when every earlier rule passed, and several failures also jump straight
    ''' to ExitFunction. Some branches only append advisory notes without failing. The chemical
    ''' itself may be changed: units for class 7, ShipBulk and NOS.
    ''' </summary>
    Public Function ValidChemical(ByRef r_strError As String) As Boolean
        ' Reused for the HazmatMode and HazMat lookups below; each OpenArraySet call refills it.
        Dim objTempSet As Arrayset = Nothing
        ' Holds the ShipChemical rows of this package, used only for the three-material limit.
        Dim rsChemicalTemp As Arrayset = Nothing
        Dim strSQL As String
        Dim blnReturn As Boolean = True


        ' 1 You haven't selected a hazardous material for this package!
        If Chemical.HazmatID = 0 Then
            ' HazmatID 0 means no material was chosen; the chain still runs, so a later failing
            ' rule replaces this message.
            blnReturn = False
            r_strError = GetErrorDesc(Sys, 1, "") & Chemical.ChemicalTag() & vbCr
        End If

        ' 2 FORBIDDEN can not be shipped at anytime!
        If UCase(Trim(Chemical.ClassDOT)) = "FORBIDDEN" Then
            ' The class is trimmed and upper-cased for this test, while later class tests compare
            ' the stored value exactly.
            blnReturn = False
            r_strError = GetErrorDesc(Sys, 2, "") & Chemical.ChemicalTag() & vbCr
        Else

            ' 3 You have not specified a UN number for this material!
            If Len(Trim(Chemical.UNNum)) = 0 Then
                ' A blank UN number ends the chain here, since every later rule sits inside this
                ' Else.
                blnReturn = False
                r_strError = GetErrorDesc(Sys, 3, "") & Chemical.ChemicalTag() & vbCr

            Else

                'Interim rule last minute catch
                If Chemical.ClassDOT = "7" Then
                    Chemical.UnitsAbbr = "TBq"
                    Chemical.RegUnits = "TBq"
                End If

                ' 4 This material is FORBIDDEN for UPS AIR Shipment!
                If Shipment.ModeNum = 7 And Chemical.UPSNoAir <> False And Chemical.IsVALVIDORUnrestricted = False Then
                    ' ModeNum 7 rejects UPSNoAir materials unless IsVALVIDORUnrestricted is set;
                    ' message 4 also names the shipment mode.
                    r_strError = GetErrorDesc(Sys, 4, "Can not ship " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag() & vbCr
                    blnReturn = False
                Else

                    ' 5 This material is FORBIDDEN for UPS Ground Shipment!
                    If (Shipment.ModeNum = 7 Or Shipment.ModeNum = 6) And Chemical.UPSNone <> False And Chemical.IsVALVIDORUnrestricted = False Then
                        ' Modes 6 and 7 both reject UPSNone materials, again unless
                        ' IsVALVIDORUnrestricted is set; this message carries no chemical tag.
                        r_strError = GetErrorDesc(Sys, 5, "Can not ship " & Shipment.ModeDesc & "!")
                        blnReturn = False
                    Else

                        ' 187 Can ONLY be shipped via UPS!
                        If Shipment.ModeNum <> 7 And Shipment.ModeNum <> 6 And Chemical.UPSOnly <> False Then
                            ' The reverse rule: a UPSOnly material fails on any mode other than 6
                            ' or 7.
                            r_strError = GetErrorDesc(Sys, 187, "Can ONLY ship by UPS!")
                            blnReturn = False

                        Else

                            ' 6 This material is FORBIDDEN for this shipment method!
                            If Shipment.RegType = 2 And Shipment.ModeNum = 7 And Chemical.NoUPSInternational <> False And (Shipment.CustomerCountry <> "USA" Or Shipment.CompanyCountry <> "USA") Then
                                ' Under RegType 2, ModeNum 7 refuses NoUPSInternational materials
                                ' when either the customer or the company is outside the USA; this
                                ' message is built directly, not from the error table.
                                r_strError = Shipment.ModeDesc & " does not allow this material to be shipped internationally!" & vbCr
                                blnReturn = False
                            Else

                                ' One combined test for forbidden classes by mode. ModeNum 8 bars
                                ' class 2.3, divisions 1.1, 1.2, 1.3 and 1.5, any of the four
                                ' labels equal to 8, and NoFedEx. ModeNum 7 on US international
                                ' bars 2.3, 4.2, 4.3, 6.2 and 7. ModeID 12 bars division 1.3 and
                                ' ForbiddenByAircraft. Division tests take the first three
                                ' characters, so "1.3C" matches "1.3".
                                If (Shipment.ModeNum = 8 And Chemical.ClassDOT = "2.3") _
Or (Shipment.ModeNum = 7 And Shipment.USInternational And (Chemical.ClassDOT = "2.3" Or Chemical.ClassDOT = "4.2" Or Chemical.ClassDOT = "4.3" Or Chemical.ClassDOT = "6.2" Or Chemical.ClassDOT = "7")) _
Or (Shipment.ModeNum = 8 And (Left(Chemical.ClassDOT, 3) = "1.1" Or Left(Chemical.ClassDOT, 3) = "1.2" Or Left(Chemical.ClassDOT, 3) = "1.3" Or Left(Chemical.ClassDOT, 3) = "1.5")) _
Or (Shipment.ModeNum = 8 And (Chemical.Label1 = 8 Or Chemical.Label2 = 8 Or Chemical.Label3 = 8 Or Chemical.Label4 = 8)) _
Or (Shipment.ModeNum = 8 And Chemical.NoFedEx) _
Or (Shipment.ModeID = 12 And (Left(Chemical.ClassDOT, 3) = "1.3" Or Chemical.ForbiddenByAircraft)) Then

                                    r_strError = GetErrorDesc(Sys, 6, "") & Chemical.ChemicalTag() & vbCr
                                    blnReturn = False

                                Else


                                    ' Inhalation-hazard materials skip the check against other
                                    ' chemicals. When that check fails, validation stops without
                                    ' adding text here, leaving r_strError as the call left it.
                                    If Not Chemical.InhaleHazard Then
                                        If OK2ShipChemicalWithOtherChemicals(Sys, r_strError, Shipment, Chemical, Package.PackageID, False) = False Then
                                            blnReturn = False
                                            GoTo ExitFunction
                                        End If
                                    End If

                                    ' Any HazmatMode row matching regulation type, mode and
                                    ' material marks it forbidden for this mode, so a count above
                                    ' zero fails with message 7. A failed or empty query lets the
                                    ' material through.
                                    strSQL = "SELECT Count(*) As CountOfItems " & _
  "FROM HazmatMode " & _
  "WHERE RegType = " & Shipment.RegType & " " & _
  "AND ModeID = " & Shipment.ModeID & " " & _
  "AND HazmatID = " & Chemical.HazmatID

                                    If Sys.objHazCommonDB.OpenArraySet(strSQL, objTempSet) = True Then
                                        If objTempSet.IsEmptySet = False Then
                                            If objTempSet.DefField("CountOfItems").Value(-1) > 0 Then
                                                blnReturn = False
                                                r_strError = GetErrorDesc(Sys, 7, "This Material is FORBIDDEN for " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag() & vbCr
                                                GoTo ExitFunction
                                            End If
                                        End If
                                    End If

                                    ' The NoFedx flag on the material's HazMat row forbids only
                                    ' ModeID 12; other modes ignore it.
                                    strSQL = "SELECT NoFedx From HazMat where RegType = " & Shipment.RegType & " AND HazmatID = " & Chemical.HazmatID

                                    If Sys.objHazCommonDB.OpenArraySet(strSQL, objTempSet) = True Then
                                        If objTempSet.IsEmptySet = False Then
                                            If objTempSet.DefField("NoFedx").Value(-1) = True And Shipment.ModeID = 12 Then
                                                blnReturn = False
                                                r_strError = GetErrorDesc(Sys, 7, "This Material is FORBIDDEN for " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag() & vbCr
                                                GoTo ExitFunction
                                            End If
                                        End If
                                    End If


                                    ' Likewise, NoCanada forbids only ModeID 14.
                                    strSQL = "SELECT NoCanada From HazMat where RegType = " & Shipment.RegType & " AND HazmatID = " & Chemical.HazmatID

                                    If Sys.objHazCommonDB.OpenArraySet(strSQL, objTempSet) = True Then
                                        If objTempSet.IsEmptySet = False Then
                                            If objTempSet.DefField("NoCanada").Value(-1) = True And Shipment.ModeID = 14 Then
                                                blnReturn = False
                                                r_strError = GetErrorDesc(Sys, 7, "This Material is FORBIDDEN for " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag() & vbCr
                                                GoTo ExitFunction
                                            End If
                                        End If
                                    End If

                                    ' Under RegType 1, UN3090 and UN3480 fail when set for
                                    ' passenger aircraft.
                                    If Shipment.RegType = 1 And (Chemical.UNNum = "UN3090" Or Chemical.UNNum = "UN3480") And Chemical.PassengerAirCraft Then
                                        'UN3090 Lithium Batteries can only be shiped for Passenger conveyance when contained in Equipment.
                                        r_strError = GetErrorDesc(Sys, 194, "") & Chemical.ChemicalTag() & vbCr
                                        blnReturn = False
                                    Else

                                        ' UN3496 is allowed only on ModeNum 9; every other mode
                                        ' fails.
                                        If Shipment.ModeNum <> 9 And Chemical.UNNum = "UN3496" Then
                                            'UN3496 Lithium Battery Packing are To Be shipped via motor vehicles or sea only.
                                            r_strError = GetErrorDesc(Sys, 220, "") & Chemical.ChemicalTag() & vbCr
                                            blnReturn = False
                                        Else
                                            'UN3531 and UN3532 Miscellaneous Magnetized Material is shipped as Cargo Air Craft Only
                                            If Not Chemical.CargoAirCraft _
                                                And Shipment.ModeNum = 7 And (Shipment.International Or Shipment.USInternational) And (Chemical.UNNum = "UN3531" Or Chemical.UNNum = "UN3532") Then
                                                ' Fails when UN3531 or UN3532 goes by ModeNum 7 on
                                                ' an international or US international shipment
                                                ' without the cargo aircraft flag.
                                                r_strError = GetErrorDesc(Sys, 232, "") & Chemical.ChemicalTag() & vbCr
                                                blnReturn = False
                                            Else
                                                ' When pre-approval is shown for the chemical, it
                                                ' must also be given.
                                                If Chemical.ShowPreApproval And Not Chemical.PreApproval Then
                                                    r_strError = GetErrorDesc(Sys, 215, "") & Chemical.ChemicalTag() & vbCr
                                                    blnReturn = False
                                                Else

                                                    If Shipment.RegType = 2 Then
                                                        ' Under RegType 2, when there is no exception or
                                                        ' non-bulk instruction but a cargo aircraft
                                                        ' instruction exists, the chemical is switched to
                                                        ' ShipBulk and revalidated. Setting ShipBulk before
                                                        ' the call makes this condition false on any later
                                                        ' pass. A False set earlier is kept.
                                                        If Trim(UCase(Chemical.Exceptions)) = "NONE" And Trim(UCase(Chemical.NonBulk)) = "NONE" And Not Trim(UCase(Chemical.AirCargo)) = "NONE" And Len(Trim(Chemical.AirCargo)) > 0 And Chemical.ShipBulk = False And Chemical.GetAuth = False Then
                                                            Chemical.ShipBulk = True
                                                            ' ValidShipment writes into the same r_strError, and
                                                            ' the cargo-aircraft note is appended afterwards, so
                                                            ' the note is returned even when revalidation
                                                            ' passes.
                                                            blnReturn = ValidShipment(r_strError) And blnReturn
                                                            r_strError = r_strError & "Material Allowed for Cargo Aircraft Only - Changing Package Instructions to Cargo Aircraft!" & Chemical.ChemicalTag() & vbCr
                                                        End If
                                                    End If

                                                    ' 70 Only 3 materials per package allowed!
                                                    strSQL = "SELECT HazmatID FROM ShipChemical " & _
                               "WHERE ShipmentID = " & Package.ShipmentID & SQLParams(" AND PackageID = ?", Package.PackageID)

                                                    ' Counts ShipChemical rows for this package within
                                                    ' the shipment. Adding 1 counts the current
                                                    ' chemical: 3 stored rows + 1 = 4 > 3 fails. A
                                                    ' failed query applies no limit.
                                                    If Sys.objCommonDB.OpenArraySet(strSQL, rsChemicalTemp) = True Then
                                                        If rsChemicalTemp.IsEmptySet = False Then
                                                            ' The three-material limit applies on modes 6 and 7
                                                            ' under any regulation type, but on ModeNum 8 only
                                                            ' under RegType 1.
                                                            If (Shipment.ModeNum = 6 Or Shipment.ModeNum = 7) And rsChemicalTemp.ArrayCount + 1 > 3 Then
                                                                blnReturn = False
                                                                r_strError = GetErrorDesc(Sys, 70, "") & Chemical.ChemicalTag() & vbCr
                                                                GoTo ExitFunction
                                                            End If
                                                            If Shipment.ModeNum = 8 And Shipment.RegType = 1 And rsChemicalTemp.ArrayCount + 1 > 3 Then
                                                                blnReturn = False
                                                                r_strError = "Only three materials per package or overpack allowed with FedEx!" & Chemical.ChemicalTag() & vbCr
                                                                GoTo ExitFunction
                                                            End If
                                                        End If
                                                    End If

                                                    ' 80 Hazardous Waste is not allowed for passenger aircraft by FedEx!
                                                    If Shipment.RegType = 2 And Shipment.ModeID = 163 And Chemical.HazardousWaste Then
                                                        ' Hazardous waste under RegType 2 fails on ModeID
                                                        ' 163 here and on ModeID 12 in the next branch.
                                                        blnReturn = False
                                                        r_strError = GetErrorDesc(Sys, 80, "") & Chemical.ChemicalTag() & vbCr
                                                    Else

                                                        ' 152 Wastes shall not be shipped by this method. Call [FX-05].
                                                        If Shipment.RegType = 2 And Shipment.ModeID = 12 And Chemical.HazardousWaste Then
                                                            ' Message 152 is followed by the FX-05 operator
                                                            ' value before the chemical tag.
                                                            blnReturn = False
                                                            r_strError = GetErrorDesc(Sys, 152, "") & GetOPVar(Sys, "FX-05") & Chemical.ChemicalTag() & vbCr

                                                        Else

                                                            ' 85 You have selected a shipping method that FORBIDS lithium batteries to be shipped via this method!
                                                            If Not Sys.g_blnLithiumBatteries And Not Sys.g_blnLithiumBatteriesOnly And Chemical.IsLithiumBattery Then
                                                                ' Lithium batteries fail when neither system lithium
                                                                ' flag is set; when the lithium-only flag is set,
                                                                ' the next rule instead rejects every non-battery
                                                                ' material.
                                                                blnReturn = False
                                                                r_strError = GetErrorDesc(Sys, 85, "") & Chemical.ChemicalTag() & vbCr
                                                            Else

                                                                ' 101 You have selected a shipping method that FORBIDS all materials other than lithium batteries!
                                                                If Sys.g_blnLithiumBatteriesOnly And Not Chemical.IsLithiumBattery Then
                                                                    blnReturn = False
                                                                    r_strError = GetErrorDesc(Sys, 101, "") & Chemical.ChemicalTag() & vbCr


                                                                Else
                                                                    ' 142 Materials labeled Recurring or Miscellaneous Dangerous Goods or containing A2 Special Provision
                                                                    ' not valid with FedEx Express. Change to Ground or another carrier.
                                                                    If Shipment.RegType = 2 And Shipment.ModeID = 12 And (InStr(Chemical.Special, "A2,") > 0 Or Chemical.Special = "A2") Then
                                                                        ' Special provision A2 is found either as "A2,"
                                                                        ' inside the provision list or as the whole field.
                                                                        blnReturn = False
                                                                        r_strError = GetErrorDesc(Sys, 142, "") & Chemical.ChemicalTag() & vbCr
                                                                    Else
                                                                        ' 199 Materials labeled Lithium Batteries, Poison inhalation Hazard or other Dangerous 
                                                                        ' goods are not accepted at a FedEx tradeshow!"
                                                                        If Shipment.RegType = 2 And Shipment.ModeID = 12 And Shipment.IsLithiumBattery And (Chemical.ClassDOT = "1.4" Or Chemical.ClassDOT = "2.1" Or Chemical.ClassDOT = "3" Or Chemical.ClassDOT = "4.1" Or Chemical.ClassDOT = "4.2" Or Chemical.ClassDOT = "4.3" Or Chemical.ClassDOT = "5.1" Or Chemical.ClassDOT = "5.2" Or Chemical.ClassDOT = "8" Or Chemical.ClassDOT = "2.2") Then
                                                                            ' Applies on ModeID 12 under RegType 2 when the
                                                                            ' shipment as a whole holds lithium batteries and
                                                                            ' this chemical is in one of the listed classes.
                                                                            blnReturn = False
                                                                            r_strError = GetErrorDesc(Sys, 199, "") & Chemical.ChemicalTag() & vbCr
                                                                            GoTo ExitFunction
                                                                        End If

                                                                        ' ORM-D materials fail on modes 2, 3 and 7.
                                                                        If Chemical.ClassDOT = "ORM-D" And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7) Then
                                                                            blnReturn = False
                                                                            r_strError = GetErrorDesc(Sys, 7, "This Material is FORBIDDEN for " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag() & vbCr
                                                                            GoTo ExitFunction
                                                                        End If

                                                                        ' Adds a pre-approval note, without failing, for
                                                                        ' class 7 or any class starting with "1" on ModeID
                                                                        ' 12 when the shipment is US international.
                                                                        If Shipment.ModeID = 12 And (Chemical.ClassDOT = "7" And Shipment.USInternational) Or (Shipment.ModeID = 12 And Left(Chemical.ClassDOT, 1) = "1" And Shipment.USInternational) Then
                                                                            r_strError = r_strError & "Pre-Approval required for this Operator and this material for International Carriage." & Chemical.ChemicalTag() & vbCr
                                                                        End If

                                                                        If Shipment.RegType = 2 And Shipment.ModeID = 12 Then
                                                                            If Len(Trim(Chemical.UNNum)) > 0 Then
                                                                                ' InStr finds the UN number anywhere in the
                                                                                ' pipe-separated list, so UN3077 returns position 8
                                                                                ' and appends the FX-06 operator note; validation
                                                                                ' still passes.
                                                                                If InStr("UN2315|UN3077|UN3082", Chemical.UNNum) > 0 Then
                                                                                    r_strError = r_strError & GetOPVar(Sys, "FX-06") & Chemical.ChemicalTag() & vbCr
                                                                                End If
                                                                            End If
                                                                        End If

                                                                        ' Special provision A199 under RegType 2 fails with
                                                                        ' message 196 followed by the provision text from
                                                                        ' GetSP.
                                                                        If Chemical.IsSpecialProv("A199") And Shipment.RegType = 2 Then
                                                                            r_strError = GetErrorDesc(Sys, 196, "") & GetSP(Sys, "A199") & Chemical.ChemicalTag() & vbCr
                                                                            blnReturn = False
                                                                            GoTo ExitFunction
                                                                        End If

                                                                        ' UN numbers beginning with "NA" fail on any
                                                                        ' non-domestic shipment.
                                                                        If Left(Chemical.UNNum, 2) = "NA" And Shipment.Domestic = False Then
                                                                            ' 234 "NA" US DOT materials can only be shipped domestically!
                                                                            r_strError = GetErrorDesc(Sys, 234, "") & Chemical.ChemicalTag() & vbCr
                                                                            blnReturn = False
                                                                            GoTo ExitFunction
                                                                        End If

                                                                        ' Modes 6, 7 and 8 append a stench-packaging note
                                                                        ' for UseType5 materials without failing.
                                                                        If (Shipment.ModeNum = 6 Or Shipment.ModeNum = 7 Or Shipment.ModeNum = 8) And Chemical.UseType5 Then
                                                                            r_strError = r_strError & Shipment.ModeDesc & " Requires Stench Packaging for this material" & Chemical.ChemicalTag() & vbCr
                                                                        End If


                                                                        ' Marine shipping sets NOS on the chemical as a side
                                                                        ' effect; this is the last step of the chain.
                                                                        If Chemical.ShipMarine Then
                                                                            Chemical.NOS = True
                                                                        End If

                                                                    End If

                                                                End If

                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

' Reached by falling out of the chain or by any GoTo; r_strError keeps whatever was last written
' or appended.
ExitFunction:
        Return (blnReturn)

    End Function

End Class
