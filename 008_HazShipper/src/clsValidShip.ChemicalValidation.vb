' Checks one chemical in one package of a shipment against rules for the shipment's regulation
' type and transport mode. Each check reports through a Boolean result and a ByRef error string.
' ShipmentValidate runs the validators in a fixed order and stops at the first that returns False.
' ValidChemical checks identity, mode refusals, database forbidden lists, the number of materials
' per package and class limits. PackageFilled checks quantities, weights and packing instructions.
' All of them read and sometimes change the shared Chemical, Package, Shipment and Sys members, so
' those must be loaded first, and Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text
Option Explicit On
Imports CommonSystem
Imports CyleNix
Imports Haz_Shipment
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer


Partial Public Class clsValidShip

    'variables

    Private Function PackageFilled(ByRef r_strError As String) As Boolean

        ' The result starts True, and every failed check sets it False without returning, so all
        ' checks still run. Most checks assign r_strError rather than append to it, so when
        ' several fail, the text left is from the last assigning check, while the TDG and mode 8
        ' exception messages append to it.
        PackageFilled = True

        ' Under Option Compare Text this comparison ignores case; the inner quantity check only
        ' runs when the security flags differ from this value.
        If Sys.objSecurity.Flags <> "FASTNOTOC" Then
            If Chemical.InnerQty <= 0 Then
                r_strError = GetErrorDesc(Sys, 24) & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If
        End If

        If Chemical.Qty < 0 Then
            r_strError = GetErrorDesc(Sys, 25) & Chemical.ChemicalTag & vbCr
            PackageFilled = False
        End If


        ' A missing unit weight fails when weight is required, or for class 1 materials under
        ' RegType 2; IATA explosives are excluded here because the next check gives them their own
        ' error.
        If Chemical.Qty > 0 And Chemical.Weight <= 0 And (Chemical.WeightRequired Or _
             (Left(Chemical.ClassDOT, 1) = "1" And Shipment.RegType = 2)) _
            And Chemical.IATA_Explosive = False Then
            r_strError = GetErrorDesc(Sys, 31) & Chemical.ChemicalTag & vbCr
            PackageFilled = False
        End If

        ' Every check below sits in the Else, so an IATA explosive with no weight reports only
        ' this error and skips the rest.
        If Chemical.IATA_Explosive = True And Chemical.Weight <= 0 Then
            r_strError = GetErrorDesc(Sys, 158) & Chemical.ChemicalTag & vbCr
            PackageFilled = False
        Else

            'If Chemical.WeightRequiredForOverpack and Package is overpacked
            If Chemical.Qty > 0 And Chemical.Weight <= 0 And Chemical.WeightRequiredForOverpack _
                And Package.OverPacked = True And Len(Package.OverPackMarkings) > 0 Then
                r_strError = GetErrorDesc(Sys, 31) & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If

            ' RegType 3 needs a packing instruction unless the chemical is a limited quantity or
            ' the package is excepted; RegType 4 keeps the same rule but adds a second line of
            ' text.
            If Shipment.RegType = 3 And Len(Trim(Chemical.IMOInstruction)) = 0 _
                And Chemical.IMOLTDQTY = False And Package.Excepted = False Then    'returns false for limited quantities
                r_strError = GetErrorDesc(Sys, 75) & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If

            If Shipment.RegType = 4 And Len(Trim(Chemical.IMOInstruction)) = 0 _
                And Chemical.IMOLTDQTY = False And Package.Excepted = False Then    'returns false for limited quantities
                r_strError = GetErrorDesc(Sys, 75) & Chemical.ChemicalTag & vbCr
                r_strError = r_strError & "A Packing/IBC/Tank/LTD QTY instruction is required for TDG!" & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If

            If Len(Trim(Chemical.InnerPackID)) = 0 Then
                r_strError = GetErrorDesc(Sys, 26) & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If

            If Len(Trim(Chemical.UnitsAbbr)) = 0 Then
                r_strError = GetErrorDesc(Sys, 27) & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If

            ' The outer quantity check is skipped when the shipment comes from FASTNOTOC.
            If Shipment.FromFASTNOTOC = False Then
                If Package.OuterQty <= 0 Then
                    r_strError = GetErrorDesc(Sys, 28) & Chemical.ChemicalTag & vbCr
                    PackageFilled = False
                End If
            End If
            If Chemical.OuterPackID = 0 Then
                r_strError = GetErrorDesc(Sys, 29) & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If
            ' And binds tighter than Or, so this fails for RegType 1 in any country, or RegType 2
            ' only when the customer is in the USA, and never for templates.
            If Package.Weight <= 0 And (Shipment.RegType = 1 Or Shipment.RegType = 2 And Shipment.CustomerCountry = "USA") _
                And Shipment.Template = False Then
                r_strError = GetErrorDesc(Sys, 30) & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If

            If Not Chemical.IsLithiumBattery Then
                ' The comparison is in pounds: the package weight is converted from kg with 2.205
                ' and rounded to two places, and Chemical.Weight is treated as pounds per inner
                ' unit. Example: a 10 kg package gives 22.05 lb, and 4 units of 5.6 lb give 22.4,
                ' which fails unless importing.
                If Chemical.InnerQty * Chemical.Weight > Math.Round(Package.Weight * IIf(Package.WeightType = "kg", 2.205, 1), 2) Then
                    If Shipment.Importing Then
                        ' When importing, the package weight is raised instead of failing.
                        ' Example: 4 units of 5.6 give 22.4 lb, which is 22.4 / 2.205 ≈ 10.16 kg.
                        Package.Weight = Chemical.InnerQty * Chemical.Weight / IIf(Package.WeightType = "kg", 2.205, 1)
                    Else
                        r_strError = GetErrorDesc(Sys, 133) & Chemical.ChemicalTag & vbCr
                        PackageFilled = False
                    End If
                End If
            Else
                ' For lithium batteries, UN3090 and UN3480 skip the weight check. Other battery
                ' entries convert both weights to pounds; for example, a 5 kg net weight is 11.025
                ' lb, which fails against a 10 lb package.
                If Not (Chemical.UNNum = "UN3090" Or Chemical.UNNum = "UN3480") Then
                    If Chemical.NetWeight * IIf(Chemical.NetWeightType = "kg", 2.205, 1) > Package.Weight * IIf(Package.WeightType = "kg", 2.205, 1) Then
                        r_strError = GetErrorDesc(Sys, 133) & Chemical.ChemicalTag & vbCr
                        PackageFilled = False
                    End If
                End If
            End If

            ' Mode 8 chemicals with the special flag need one of the two package exemptions unless
            ' the chemical carries the exception flag.
            If Shipment.ModeNum = 8 And Chemical.FedExSpecial And Package.Ship17313 = False And Package.DOTESPEC = False _
                And Chemical.FedExException = False Then
                r_strError = GetErrorDesc(Sys, 32) & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If

            ' This message is appended, so any earlier error text in the string is kept.
            If Shipment.ModeNum = 8 And Chemical.FedExException And Not Chemical.ShipExc Then
                r_strError = r_strError & "Accepted only when packaged under 49CFR 173.150 (c) or (d) and with specific approval through DALLETOR Legal Department!" & Chemical.ChemicalTag & vbCr
                PackageFilled = False
            End If
        End If

    End Function

    ''' <summary>
    ''' The validators run in this order, and the first one that fails ends the call, leaving its
    ''' text in r_strErrors. The lithium battery validation is skipped when the shipment comes from
    ''' FASTNOTOC.
    ''' </summary>
    Public Function ShipmentValidate(ByRef r_strErrors As String) As Boolean
    'should be only procedural code, no data checking code
    '****************************  PART OF DB CLASSES!!

        ShipmentValidate = True
        'Chemical Validations
        If Not ValidChemical(r_strErrors) Then ShipmentValidate = False : Exit Function
        'SpecialProvisions
        If Not ValidChemical2(r_strErrors) Then ShipmentValidate = False : Exit Function
        If Not ValidOrganic(r_strErrors) Then ShipmentValidate = False : Exit Function
        'Not allowed for FASTNOTOC
        If Not Shipment.FromFASTNOTOC Then
            If Not ValidLithiumBatteries(r_strErrors) Then ShipmentValidate = False : Exit Function
        End If

        If Not ValidRQ(r_strErrors) Then ShipmentValidate = False : Exit Function
        If Not ValidPackage(r_strErrors) Then ShipmentValidate = False : Exit Function

    End Function

    Public Function ValidChemical(ByRef r_strError As String) As Boolean
        '****************************  PART OF DB CLASSES!!
        Dim arylstSet As Arrayset
        Dim arylstSet2 As Arrayset
        Dim strSQL As String

        ' A zero HazmatID sets False but does not return, so the checks below still run and may
        ' overwrite its message. The refusals are ElseIf chains, so at most one refusal per chain
        ' is reported.
        ValidChemical = True

        If Chemical.HazmatID = 0 Then
            ValidChemical = False
            r_strError = GetErrorDesc(Sys, 1) & Chemical.ChemicalTag & vbCr
        End If

        'Forbidden check 
        If UCase(Trim(Chemical.ClassDOT)) = "FORBIDDEN" Then
            ValidChemical = False
            r_strError = GetErrorDesc(Sys, 2) & Chemical.ChemicalTag & vbCr
        ElseIf Len(Trim(Chemical.UNNum)) = 0 Then
            ValidChemical = False
            r_strError = GetErrorDesc(Sys, 3) & Chemical.ChemicalTag & vbCr
        Else

            ' Class 7 materials are forced to TBq units before any further check, even if a later
            ' check fails. This also gives PackageFilled a non-empty UnitsAbbr.
            If Chemical.ClassDOT = "7" Then
                Chemical.UnitsAbbr = "TBq"
                Chemical.RegUnits = "TBq"
            End If

            'UPS not allowed check
            If Shipment.ModeNum = 7 And Chemical.UPSNoAir = True And Chemical.IsVALVIDORUnrestricted = False Then
                ' The VALVIDOR-unrestricted flag exempts the chemical from the UPSNoAir and UPSNone
                ' refusals.
                r_strError = GetErrorDesc(Sys, 4, "Can not ship " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag & vbCr
                ValidChemical = False
            ElseIf (Shipment.ModeNum = 7 Or Shipment.ModeNum = 6) And Chemical.UPSNone = True And Chemical.IsVALVIDORUnrestricted = False Then
                r_strError = GetErrorDesc(Sys, 5, "Can not ship " & Shipment.ModeDesc & "!")
                ValidChemical = False

            ElseIf Shipment.ModeNum <> 7 And Shipment.ModeNum <> 6 And Chemical.UPSOnly = True Then
                ' A chemical flagged as only-by-one-carrier fails for every mode other than 6 and
                ' 7.
                r_strError = GetErrorDesc(Sys, 187, "Can ONLY ship by UPS!")
                ValidChemical = False

            ElseIf Shipment.RegType = 2 And Shipment.ModeNum = 7 _
            And (Chemical.NoUPSInternational = True) _
            And (Shipment.CustomerCountry <> "USA" Or Shipment.CompanyCountry <> "USA") Then
                ' Under RegType 2 and mode 7, the no-international flag fails if either the
                ' customer or the company country is not USA.
                r_strError = Shipment.ModeDesc & " does not allow this material to be shipped internationally!" & vbCr
                ValidChemical = False
            ElseIf (Shipment.ModeNum = 8 And (Chemical.ClassDOT = "2.3") Or
                    Shipment.ModeNum = 7 And Shipment.USInternational = True And
                    (Chemical.ClassDOT = "2.3" Or Chemical.ClassDOT = "4.2" Or _
                     Chemical.ClassDOT = "4.3" Or Chemical.ClassDOT = "6.2" Or Chemical.ClassDOT = "7")) _
                    Or (Shipment.ModeNum = 8 And (Left(Chemical.ClassDOT, 3) = "1.1" Or Left(Chemical.ClassDOT, 3) = "1.2" Or Left(Chemical.ClassDOT, 3) = "1.3" Or Left(Chemical.ClassDOT, 3) = "1.5")) _
                    Or (Shipment.ModeNum = 8 And (Chemical.Label1 = 8 Or Chemical.Label2 = 8 Or Chemical.Label3 = 8 Or Chemical.Label4 = 8)) _
                    Or (Shipment.ModeNum = 8 And Chemical.NoFedEx = True) _
                    Or (Shipment.ModeID = 12 AndAlso (Left(Chemical.ClassDOT, 3) = "1.3" OrElse Chemical.ForbiddenByAircraft)) Then
                '9-11-2014 Chemical.ForbiddenByAircraft new item created
                r_strError = GetErrorDesc(Sys, 6) & Chemical.ChemicalTag & vbCr
                ' This branch is reached because And binds tighter than Or. It matches mode 8 with
                ' class 2.3, mode 7 US international with any of the listed classes, mode 8 with
                ' explosive divisions 1.1, 1.2, 1.3 or 1.5, any label equal to 8, or the mode 8
                ' refusal flag. It also matches ModeID 12 with division 1.3 or the
                ' aircraft-forbidden flag.
                ValidChemical = False
            Else

                ' The check against the other chemicals is skipped for inhalation hazards. On
                ' failure it returns at once, with r_strError holding whatever that call wrote.
                If Not Chemical.InhaleHazard Then
                    If Not OK2ShipChemicalWithOtherChemicals(Sys, r_strError, Shipment, Chemical, Package.PackageID, False) Then
                        ValidChemical = False
                        Exit Function
                    End If
                End If

                ' Any HazmatMode row for this regulation type, mode and material forbids it. If
                ' the set cannot be opened or is empty, the check passes.
                strSQL = "SELECT Count(*) As CountOfItems FROM HazmatMode WHERE RegType = " & Shipment.RegType _
                    & " AND ModeID = " & Shipment.ModeID & " AND HazmatID = " & Chemical.HazmatID
                If Sys.objHazCommonDB.OpenArraySet(strSQL, arylstSet) Then
                    If Not arylstSet.IsEmptySet Then
                        If arylstSet.DefField("CountOfItems").Value(-1) > 0 Then
                            ValidChemical = False
                            r_strError = GetErrorDesc(Sys, 7, "This Material is FORBIDDEN for " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag & vbCr
                            Exit Function
                        End If
                    End If
                End If

                ' The same array set is reused for each lookup. The NoFedx column only matters for
                ' ModeID 12, and the NoCanada column below only matters for ModeID 14.
                strSQL = "SELECT NoFedx From HazMat where RegType = " & Shipment.RegType & " AND HazmatID = " & Chemical.HazmatID
                If Sys.objHazCommonDB.OpenArraySet(strSQL, arylstSet) Then
                    If Not arylstSet.IsEmptySet Then
                        If arylstSet.DefField("NoFedx").Value(-1) = True And Shipment.ModeID = 12 Then
                            ValidChemical = False
                            r_strError = GetErrorDesc(Sys, 7, "This Material is FORBIDDEN for " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag & vbCr
                            Exit Function
                        End If
                    End If
                End If


                strSQL = "SELECT NoCanada From HazMat where RegType = " & Shipment.RegType & " AND HazmatID = " & Chemical.HazmatID
                If Sys.objHazCommonDB.OpenArraySet(strSQL, arylstSet) Then
                    If Not arylstSet.IsEmptySet Then
                        If arylstSet.DefField("NoCanada").Value(-1) = True And Shipment.ModeID = 14 Then
                            ValidChemical = False
                            r_strError = GetErrorDesc(Sys, 7, "This Material is FORBIDDEN for " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag & vbCr
                            Exit Function
                        End If
                    End If
                End If

                ' Only the first matching branch of this chain applies. The Else that holds the
                ' rest of the checks runs only when none of them match.
                If Shipment.RegType = 1 And (Chemical.UNNum = "UN3090" Or Chemical.UNNum = "UN3480") AndAlso Chemical.PassengerAirCraft Then
                    r_strError = GetErrorDesc(Sys, 194) & Chemical.ChemicalTag & vbCr
                    ValidChemical = False
                ElseIf Shipment.ModeNum <> 9 And Chemical.UNNum = "UN3496" Then
                    ' UN3496 is allowed only under mode 9.
                    r_strError = GetErrorDesc(Sys, 220) & Chemical.ChemicalTag & vbCr
                    ValidChemical = False
                ElseIf Chemical.CargoAirCraft = False And Shipment.ModeNum = 7 And (Shipment.International Or Shipment.USInternational) _
                    And (Chemical.UNNum = "UN3531" Or Chemical.UNNum = "UN3532") Then
                    '11-29-2019
                    r_strError = GetErrorDesc(Sys, 232) & Chemical.ChemicalTag & vbCr
                    ' UN3531 and UN3532 fail for mode 7 international shipments when the material
                    ' is not allowed on cargo aircraft.
                    ValidChemical = False
                ElseIf Chemical.ShowPreApproval AndAlso Chemical.PreApproval = False Then
                    r_strError = GetErrorDesc(Sys, 215) & Chemical.ChemicalTag & vbCr
                    ValidChemical = False
                Else
                    ' Under RegType 2, a material whose exceptions and non-bulk entries are both
                    ' NONE but which has an air cargo entry is switched to ShipBulk. ValidShipment
                    ' then re-runs so the package instructions become the cargo aircraft ones, and
                    ' the notice is appended. Because ShipBulk is now True, this branch does not
                    ' fire again on a later call.
                    If Shipment.RegType = 2 Then
                        If Trim(UCase(Chemical.Exceptions)) = "NONE" And Trim(UCase(Chemical.NonBulk)) = "NONE" And Trim(UCase(Chemical.AirCargo)) <> "NONE" _
                            AndAlso Len(Trim(Chemical.AirCargo)) > 0 AndAlso Chemical.ShipBulk = False AndAlso Chemical.GetAuth = False Then
                            'materials with only bulk and aircargo have access to cargo aircraft information
                            Chemical.ShipBulk = True
                            ' The result is combined with ValidChemical, so a False set earlier
                            ' by the HazmatID check is kept.
                            ValidChemical = ValidShipment(r_strError) And ValidChemical
                            r_strError &= "Material Allowed for Cargo Aircraft Only - Changing Package Instructions to Cargo Aircraft!" & Chemical.ChemicalTag() & vbCr
                        End If
                    End If

                    ' The ShipmentID is concatenated into the query, while the PackageID is passed
                    ' as the value for the ? parameter. The rows returned are the chemicals
                    ' already saved in this package.
                    strSQL = "SELECT HazmatID FROM ShipChemical WHERE ShipmentID = " & Package.ShipmentID & " AND PackageID = ?"
                    If Sys.objCommonDB.OpenArraySet(strSQL, arylstSet2, Package.PackageID) Then
                        If Not arylstSet2.IsEmptySet Then
                            ' ArrayCount counts the chemicals already recorded for the package,
                            ' and + 1 adds this one. Example: 3 recorded plus this one is 4, which
                            ' is more than 3 and fails.
                            If (Shipment.ModeNum = 6 Or Shipment.ModeNum = 7) AndAlso arylstSet2.ArrayCount + 1 > 3 Then
                                ValidChemical = False
                                r_strError = GetErrorDesc(Sys, 70) & Chemical.ChemicalTag & vbCr
                                Exit Function
                            ElseIf Shipment.ModeNum = 8 And Shipment.RegType = 1 AndAlso arylstSet2.ArrayCount + 1 > 3 Then
                                ValidChemical = False
                                r_strError = "Only three materials per package or overpack allowed with FedEx!" & Chemical.ChemicalTag & vbCr
                                Exit Function
                            End If
                        End If
                    End If

                    If Shipment.RegType = 2 And Shipment.ModeID = 163 And Chemical.HazardousWaste Then
                        ValidChemical = False
                        r_strError = GetErrorDesc(Sys, 80) & Chemical.ChemicalTag & vbCr
                    ElseIf Shipment.RegType = 2 And Shipment.ModeID = 12 _
                            AndAlso Chemical.HazardousWaste Then
                        ValidChemical = False
                        ' The message is built from the error description followed by the operator
                        ' variable text.
                        r_strError = GetErrorDesc(Sys, 152) & HazShipperCommon.GetOPVar(Sys, "FX-05") & Chemical.ChemicalTag & vbCr
                    ElseIf Sys.g_blnLithiumBatteries = False And Sys.g_blnLithiumBatteriesOnly = False _
                        AndAlso Chemical.IsLithiumBattery() Then
                        ValidChemical = False
                        r_strError = GetErrorDesc(Sys, 85) & Chemical.ChemicalTag & vbCr
                    ElseIf Sys.g_blnLithiumBatteriesOnly AndAlso Chemical.IsLithiumBattery() = False Then
                        ValidChemical = False
                        r_strError = GetErrorDesc(Sys, 101) & Chemical.ChemicalTag & vbCr
                    ElseIf Shipment.RegType = 2 And Shipment.ModeID = 12 And (InStr(Chemical.Special, "A2,", vbTextCompare) > 0 OrElse Chemical.Special = "A2") Then
                        ValidChemical = False
                        r_strError = GetErrorDesc(Sys, 142) & Chemical.ChemicalTag & vbCr
                    ElseIf Shipment.RegType = 2 AndAlso Shipment.ModeID = 12 AndAlso (Shipment.IsLithiumBattery AndAlso (Chemical.ClassDOT = "1.4" OrElse Chemical.ClassDOT = "2.1" OrElse Chemical.ClassDOT = "3" OrElse Chemical.ClassDOT = "4.1" OrElse Chemical.ClassDOT = "4.2" OrElse Chemical.ClassDOT = "4.3" OrElse Chemical.ClassDOT = "5.1" OrElse Chemical.ClassDOT = "5.2" OrElse Chemical.ClassDOT = "8" OrElse Chemical.ClassDOT = "2.2")) Then
                        ValidChemical = False
                        r_strError = GetErrorDesc(Sys, 199) & Chemical.ChemicalTag & vbCr
                    ElseIf Chemical.ClassDOT = "ORM-D" And (Shipment.ModeNum = 2 OrElse Shipment.ModeNum = 3 OrElse Shipment.ModeNum = 7) Then
                        ValidChemical = False
                        r_strError = GetErrorDesc(Sys, 7, "This Material is FORBIDDEN for " & Shipment.ModeDesc & "!") & Chemical.ChemicalTag & vbCr
                    Else
                        ' This only appends a pre-approval notice and leaves ValidChemical
                        ' unchanged.
                        If (Shipment.ModeID = 12 And Chemical.ClassDOT = "7" And
                            Shipment.USInternational = True) _
                            Or (Shipment.ModeID = 12 And Left(Chemical.ClassDOT, 1) = "1" And
                            Shipment.USInternational = True) Then
                            r_strError = r_strError & "Pre-Approval required for this Operator and this material for International Carriage." & Chemical.ChemicalTag & vbCr
                        End If

                        ' The length test is needed because InStr finds an empty search string at
                        ' position 1, which would match every list. The pipe-joined list lets any
                        ' of the three UN numbers match.
                        If Shipment.RegType = 2 And Shipment.ModeID = 12 AndAlso Len(Trim(Chemical.UNNum)) > 0 AndAlso InStr("UN2315|UN3077|UN3082", Chemical.UNNum, vbTextCompare) > 0 Then
                            r_strError &= HazShipperCommon.GetOPVar(Sys, "FX-06") & Chemical.ChemicalTag & vbCr
                        End If

                        ' Special provision A199 under RegType 2 fails, and the provision's text
                        ' is included in the message.
                        If Chemical.IsSpecialProv("A199") AndAlso Shipment.RegType = 2 Then
                            r_strError = GetErrorDesc(Sys, 196) & HazShipperCommon.GetSP(Sys, "A199") & Chemical.ChemicalTag & vbCr
                            ValidChemical = False
                        ElseIf Left(Chemical.UNNum, 2) = "NA" And Shipment.Domestic = False Then
                            ' NA-prefixed numbers are refused for any shipment that is not
                            ' domestic.
                            r_strError = GetErrorDesc(Sys, 234) & Chemical.ChemicalTag & vbCr
                            ValidChemical = False
                        Else
                            If (Shipment.ModeNum = 6 OrElse Shipment.ModeNum = 7 OrElse Shipment.ModeNum = 8) And Chemical.UseType5 Then
                                ' This is a warning appended to the errors; it does not set
                                ' ValidChemical to False.
                                r_strError &= Shipment.ModeDesc & " Requires Stench Packaging for this material" & Chemical.ChemicalTag & vbCr
                            End If
                            If Chemical.ShipMarine Then
                                ' Marine shipment forces the NOS flag on, so the change stays on
                                ' the Chemical for later steps.
                                Chemical.NOS = True
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Function

End Class
