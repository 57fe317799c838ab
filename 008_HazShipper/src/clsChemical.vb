' Answers per-chemical shipping rule questions for one chemical line in a package, combining the
' chemical's own fields with the regulation type and mode numbers of the parent Shipment and the
' parent Package. Most members are pure predicates over those fields. A few also query the
' shipping database through Sys (ShipChemical, ShipPackage, IATARegs, Labels_Classes) to count
' sibling items, build packaging lists or collect label classes. Shipment and Package must be
' assigned before almost any member is called, because nearly every method reads them. Option
' Compare Text makes every = and InStr comparison in the file case-insensitive, so "self", "rq" or
' "un3090" match the same as their upper-case forms.
Option Compare Text

Imports HazShipper.clsShipment
Imports VB = Microsoft.VisualBasic

Partial Public Class clsChemical
    ''' <summary>
    ''' Gives access to both database connections (objCommonDB for shipment tables, objHazCommonDB
    ''' for regulation tables) and to the security flags tested in IsVALVIDORUnrestricted.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' Parent shipment whose RegType, ModeNum, ModeID, ShipmentID and country fields drive most
    ''' predicates here; it must be set before they are called.
    ''' </summary>
    Public Shipment As clsShipment
    ''' <summary>
    ''' Parent package; SpecPackingOnly, ChemicalTag and ForceOverPack read it, and ForceOverPack
    ''' also writes its OverPackedID.
    ''' </summary>
    Public Package As clsPackage
    Public ShipmentID As Long
    Public PackageID As Long
    Public ChemicalID As Long
    Public AddBasic As String
    Public ActivatorType As String
    Public OrganicType As OrganicTypeType
    Public ActivatorWeight As Double
    Public BaseWeight As Double
    Public AddExemptions As Boolean
    Public AddLTDQTYRadioActive As Boolean
    Public AddMixture As Boolean
    Public AddSolution As Boolean
    Public AddSample As Boolean
    Public Shipping173_301 As Boolean
    Public AirCargo As String
    Public AirG As Boolean
    Public CargoG As Boolean
    Public CapacitorWattHours As Double
    Public Charges As Double
    Public Concentration As String
    Public ConsumerDesc As String
    Public Dimensions As String
    Public DefaultOuterPackID As Long
    Public DOTName As String
    Public EQValue As String
    Public ExplosiveID As String
    Public ERAPTruckWeight As Double
    Public ERAPNumber As String
    Public ERAPNotRequired As Boolean
    Public NoExplosiveReq As Boolean
    Public ExtendedDesc As String
    Public ExtendedUPS As String
    Public Exempt As Boolean
    Public FedExException As Boolean
    Public FlashPoint As Double
    Public Forbidden As Boolean
    Public ForbiddenPassShip As Boolean
    Public HazardousWaste As Boolean
    Public HazardousSubstance As Boolean
    Public HZones As String
    Public IDGReferenceNumber As String
    Public IMOInstruction As String
    Public IMOLTDQTY As Boolean
    ''' <summary>
    ''' Label1 to Label4 further down are numeric label IDs; FedExSpecial treats an ID of 5 in any
    ''' of the four as qualifying.
    ''' </summary>
    Public Labels As String
    Public LTDLimit As Double
    Public UPSLTDLimit As Double
    Public InnerQty As Double
    Public InhalationToxicity As InhalationToxicityTypeType
    Public LTDQTY As String
    Public LTDQTYRestrict As String
    Public Marine As Boolean
    Public MaxGrossWeight As Double
    Public MaxGrossWeightLTDQTY As Double
    Public NoFedEx As Boolean
    Public NonBulk As String
    Public NoUPSExc As Boolean
    Public NoUPSExcAir As Boolean
    Public NoUPSInternational As Boolean
    Public OK2ShipDelta As Boolean
    Public OuterPack As String
    Public PackingInstructions As String
    Public PKGroup As String
    Public PreApproval As Boolean
    ''' <summary>
    ''' Public backing field of ProperName, so callers can bypass the property and read or write it
    ''' directly.
    ''' </summary>
    Public m_strProperName As String
    Public ProvisionsUsed As String
    Public QFactor As Double
    Public Qty As Double
    Public RQ As String
    Public NoRQ As Boolean
    Public QtyAndUnits As String
    Private m_lngRadioActiveID As Long
    Public RadioActivePackaging As RadioActivePackagingType
    Public RadioQtyUnitsSave As String
    Public RadioQtySave As Double
    Public RadioQty As Double
    Public RadioDesc As String
    Public RadioFormType As String
    Public RadioLabel As String
    Public RadioLabelType As String
    Public RadioPack As String
    Public RadioPapers As String
    Public RadioType As RadioTypeType
    Public RadioTypeDesc As String
    Public RadioNuclide As String
    Public RadioElement As String
    Public RadioA1Value As Double
    Public RadioA2Value As Double
    Public RadioAddElement As String
    Public RadioPyrophoric As Boolean
    Public RadioCSI As Integer
    Public RadioPhysicalForm As String
    Public RadioPhysicalAmount As Double
    Public Rate As Double
    Public ReverseLogistics As Boolean
    Public RiskGroup4 As Boolean
    Public RQValue As Double
    Public RQLimit As Double
    Public ShippingName As String
    Public ShippingUnits As String
    Public ShipMarine As Boolean
    Public ShipBulk As Boolean
    Public ShipNonBulk As Boolean
    Public ShipExc As Boolean
    Public SinglePack As Boolean
    Public SRL As Double
    Public Special As String
    Public Special2 As String
    Public SpecialDefault As Boolean
    Public Subsidiary1 As String
    Public Subsidiary2 As String
    Public SubRisk As Integer
    Public SubRiskRadio1 As Integer
    Public SubRiskRadio2 As Integer
    Public TemplateName As String
    Public TotalVolume As Double
    Public TotalHazmat As Double
    Public Transport As Double
    Public UPSDesc As String
    Public UPSName As String
    Public TruckLimit As Double
    Public UPSPackLimit As Double
    Public UPSOuterPackLimit As String
    Public UPSPaperLabel1 As String
    Public UPSPaperLabel2 As String
    Public UPSPaperLabel3 As String
    Public UPSPaperLabel4 As String
    Public UPSShipUnit As String
    Public UPSDotAir As Boolean
    Public UPSDotGround As Boolean
    Public UseGrossWeight As Boolean
    Public UseGrossWeightCargo As Boolean
    Public UseGrossWeightLTDQTY As Boolean
    Public UseGrossWeightUPSLTDQTY As Boolean
    Public UseGrossWeightUPSPass As Boolean
    Public UseGrossWeightUPSCargo As Boolean
    Public UseType5 As Boolean
    Public ValidChemical As Boolean
    Public Weight As Double
    Public NetWeight As Double
    Public NetWeightType As String
    Public Volume As Double
    Public LTDQTYVolume As Double
    Public LTDQTYVolumeAir As Double
    Private m_intLithiumType As Integer
    Public LithiumPosition As Integer
    Public LithiumCells As Integer
    Public LithiumBatteries As Integer
    Public LithiumPrototype As Boolean
    Public LithiumDamaged As Boolean
    Public LithiumContentCell As Double
    Public LithiumContentBattery As Double
    Private m_blnLithiumWaste As Boolean
    Private m_lngHazMatID As Long
    Private m_strUnitsAbbr As String
    Private m_strInnerPackID As String
    Private m_lngInnerPackaging_RowID As Long
    Private m_lngOrganicID As Long
    Private m_lngOrganicPackId As Long
    Private m_lngOuterPackID As Long
    Public Allowed As Double
    ''' <summary>
    ''' Multiplier scales Qty in IsEnvHazAndNotRegulated, where Qty * Multiplier is compared against
    ''' 5.
    ''' </summary>
    Public Multiplier As Double
    Public OrganicInner As Double
    Public OrganicAllowed As Double
    Public PackMethod As String
    Public Air1 As Double
    Public Air2 As Double
    Public Auth As String
    Public Cargo1 As Double
    Public Cargo2 As Double
    Private m_dblCargoLimits As Double
    Private m_dblPassLimits As Double
    Public ClassDOT As String
    Public DOTAir As Boolean
    Public DOTGround As Boolean
    Public Explosive As Boolean
    ''' <summary>
    ''' ERAPRequired counts only values strictly between 0 and 9999, so 0 and 9999 or above both
    ''' mean no ERAP plan.
    ''' </summary>
    Public ERAPLimit As Double
    Public HazardZone As String
    Public InnerVolume As Long
    Public Label1 As Integer
    Public Label2 As Integer
    Public Label3 As Integer
    Public Label4 As Integer
    Public Material As String
    Public MaterialFullName As String
    Private m_blnNOS As Boolean

    Public NOSHazmatID As Boolean
    Public RegUnits As String
    Public TruckMax As Double
    Public m_strUNNum As String
    Public UPS1 As Double
    Public UPS2 As Double
    Public UPSAirTotal As Double
    Public UPSInner As Double
    Public UPSNoAir As Boolean
    Public UPSNoAirLTDQTY As Boolean
    Public UPSNone As Boolean
    Public UPSOnly As Boolean
    Public UPSTruckTotal As Double
    Public Exceptions As String
    Public Wet As Boolean
    Public InnerPackaging As String
    Public InnerColumn As Integer
    Public ReSaving As Boolean
    Private m_blnInhaleHazard As Boolean

    ''' <summary>
    ''' True only for RegType 4 with 0 &lt; ERAPLimit &lt; 9999; for example, a limit of 500 gives
    ''' True and a limit of 9999 gives False. AndAlso stops at the first failing test.
    ''' </summary>
    Public Function ERAPRequired() As Boolean
        Return (Shipment.RegType = 4 AndAlso ERAPLimit > 0 AndAlso ERAPLimit < 9999)
    End Function


    Public Property ProperName() As String
        Get
            Return m_strProperName
        End Get
        Set(value As String)
            m_strProperName = value
        End Set
    End Property

    Public Property NOS() As Boolean
        Get
            Return m_blnNOS
        End Get
        Set(value As Boolean)
            m_blnNOS = value
        End Set
    End Property

    ''' <summary>
    ''' True only when the quantity test, the RQ test and the marine test all pass and one
    ''' regulation branch passes. The ICAO branch needs special provision A197. The DOT, IMO or TDG
    ''' branch needs UN3082 or UN3077 (a substring test against the pipe list) or the Marine flag.
    ''' Example: Qty 2 with Multiplier 2 gives 4, which is within 5. The plain And and Or operators
    ''' evaluate every operand, so IsSpecialProvUsed runs whatever the regulation type.
    ''' </summary>
    Public Function IsEnvHazAndNotRegulated() As Boolean
        Dim v_blnStatus As Boolean = False
        If (((Shipment.RegType = RegulationType.ICAO And IsSpecialProvUsed("A197")) Or _
            ((Shipment.RegType = RegulationType.DOT Or Shipment.RegType = RegulationType.IMO Or _
            Shipment.RegType = RegulationType.TDG) And (InStr("UN3082|UN3077", UNNum) > 0 Or Marine))) and qty * Multiplier <= 5 and not rq = "RQ" and not ShipMarine)  Then
            v_blnStatus = True
        End If
        Return (v_blnStatus)
    End Function

    ''' <summary>
    ''' A DOT sample, or NA1993 named "Combustible liquid, n.o.s.", counts only when NOS is also
    ''' set.
    ''' </summary>
    Public Function IsCFRNOSSample() As Boolean
        Return ((Shipment.RegType = RegulationType.DOT And (AddSample Or (UNNum = "NA1993" And Material = "Combustible liquid, n.o.s."))) And NOS)
    End Function

    ''' <summary>
    ''' Same test as IsCFRNOSSample, but it also requires HazardousSubstance to be False.
    ''' </summary>
    Public Function IsCFRNOSSampleANDNoTechName() As Boolean
        Return (Shipment.RegType = RegulationType.DOT And (AddSample Or (UNNum = "NA1993" And Material = "Combustible liquid, n.o.s.")) And NOS And Not HazardousSubstance)
    End Function

    ''' <summary>
    ''' Needs the security flag "VALVIDOR", one of the listed mode numbers or IDs, the shipment's
    ''' VALVIDORShipment flag, and a UN number found by substring search in the pipe-separated list.
    ''' </summary>
    Public Function IsVALVIDORUnrestricted() As Boolean
        Return (((Sys.objSecurity.Flags = "VALVIDOR") And _
                    (Shipment.ModeNum = 6 Or Shipment.ModeNum = 7 Or _
                    Shipment.ModeID = 304 Or Shipment.ModeID = 305) And Shipment.VALVIDORShipment) And InStr("UN2795|UN1072|UN2990|UN3166|UN3072|UN1044|UN3528|UN3529|UN3363", UNNum))
    End Function

    ''' <summary>
    ''' Counts the other ShipChemical rows in the same package, excluding this ChemicalID, and
    ''' returns True when at least one exists. It returns False if the query fails or returns no
    ''' rows.
    ''' </summary>
    Public Function MultipleItems() As Boolean
        Dim varQuery As String
        Dim objArrayset As CommonDBLayer.Arrayset = Nothing
        Dim v_blnStatus As Boolean = False
        Dim v_strQuery1 As String
        v_strQuery1 = "SELECT Count(*) As CountOfMaterials" & _
                " FROM ShipChemical" & _
                " WHERE PackageID = " & PackageID & " AND ChemicalID <> " & ChemicalID
        If Sys.objCommonDB.OpenArraySet(v_strQuery1, objArrayset) Then
            If Not objArrayset.IsEmptySet Then
                v_blnStatus = (objArrayset.Fields("CountOfMaterials").Value(-1) > 0)
            End If
        End If
        Return v_blnStatus
    End Function

    ''' <summary>
    ''' Builds an approval notice naming the applicable table. Material starting with "Self" (any
    ''' case) selects the self-reactive wording, and anything else selects the organic peroxide
    ''' wording. Each RegType from 1 to 4 picks a section reference. Any other RegType leaves the
    ''' table text empty in the message.
    ''' </summary>
    Public ReadOnly Property OrganicTable() As String
        Get
            Dim v_strLimits As String = ""
            If Microsoft.VisualBasic.Left(Material, 4) = "Self" Then
                Select Case Shipment.RegType
                    Case 1
                        v_strLimits = "Self-Reactive Table (172.224)"
                    Case 2
                        v_strLimits = "Self-Reactive Table (C.1)"
                    Case 3
                        v_strLimits = "Self-Reactive Table (2.5.3.2.4)"
                    Case 4
                        v_strLimits = "Self-Reactive Table (2.5.3.2.4)"
                End Select
            Else
                Select Case Shipment.RegType
                    Case 1
                        v_strLimits = "Organic Peroxide Table (172.225)"
                    Case 2
                        v_strLimits = "Organic Peroxide Table (C.2)"
                    Case 3
                        v_strLimits = "Organic Peroxide Table (2.4.2.3.2.3)"
                    Case 4
                        v_strLimits = "Organic Peroxide Table (2.4.2.3.2.3)"
                End Select
            End If
            Return ("Before changing the Technical Name as listed in the " & v_strLimits & ", you must have approval from the Associate Administrator of Hazardous Materials in Washington, D.C.")
        End Get
    End Property

    Public Function ShowReverseLogistics() As Boolean
        ' Limited to DOT shipments with ModeNum 5.
        Return (Shipment.RegType = RegulationType.DOT And Shipment.ModeNum = 5)
    End Function

    ''' <summary>
    ''' Only UN3090 qualifies, and only under ICAO with ModeNum 7 or ModeID 305, or under DOT with
    ''' ModeID 304.
    ''' </summary>
    Public Function ShowPreApproval() As Boolean
        Dim v_blnStatus As Boolean
        v_blnStatus = (((Shipment.RegType = RegulationType.ICAO And (Shipment.ModeNum = 7 Or Shipment.ModeID = 305)) Or _
            (Shipment.RegType = RegulationType.DOT And Shipment.ModeID = 304)) And UNNum = "UN3090")
        Return (v_blnStatus)
    End Function

    ''' <summary>
    ''' The class must appear between pipes in the list and must be found past position 1. For
    ''' example, "3" is found at 2 and "6.1" at 24. ModeNum 9 is excluded.
    ''' </summary>
    Public Function ShowExceptions() As Boolean
        Return (Shipment.RegType = RegulationType.DOT And InStr("|3|8|9|4.1|4.2|4.3|5.1|6.1|", ClassDOT) > 1 And Shipment.ModeNum <> 9)
    End Function

    ''' <summary>
    ''' Needs all three conditions together: ICAO, ModeID 12 and class 6.2.
    ''' </summary>
    Public Function GetRiskGroup4() As Boolean
        Return ((Shipment.RegType = RegulationType.ICAO And Shipment.ModeID = 12 And ClassDOT = "6.2"))
    End Function

    Public Function Check173_63() As Boolean
        Dim v_blnStatus As Boolean = False
        If Exceptions = "173.63" Then
            If ((ClassDOT = "1.4S") And Not (Shipment.ModeNum = 2) And Not _
            (Shipment.ModeNum = 3) And ((UNNum = "UN0012") Or (UNNum = "UN0014"))) Then
                v_blnStatus = False
            Else
                v_blnStatus = False
            End If
        End If
        Return (v_blnStatus)
    End Function

    ''' <summary>
    ''' Starts True, sets a base value from the regulation type (not ShipExc for DOT and ICAO, not
    ''' IMOLTDQTY for IMO), then applies a chain of overrides that can only clear it. Because every
    ''' later step only sets False, their order does not change the result. Example: a DOT item with
    ''' ShipExc False but NonBulk "208" ends False.
    ''' </summary>
    Public Function SpecPackingOnly() As Boolean
        Dim v_blnStatus As Boolean
        Dim v_blnNoPaper As Boolean = False
        v_blnStatus = True
        If Shipment.RegType = RegulationType.DOT Or _
            Shipment.RegType = RegulationType.ICAO Then
            v_blnStatus = Not ShipExc
        ElseIf Shipment.RegType = RegulationType.IMO Then
            v_blnStatus = Not IMOLTDQTY
        End If
        ' This is a substring search, so NonBulk "967" or "970" clears the flag for lithium
        ' batteries.
        If IsLithiumBattery() And InStr("967|970", NonBulk) > 0 Then
            v_blnStatus = False
        End If
        If Len(MaterialFullName) > 0 And InStr(MaterialFullName, "LTD QTY") > 0 Then
            v_blnStatus = False
        End If
        If UNNum = "ID8000" Then
            v_blnStatus = False
        End If
        If Package.Excepted Then
            v_blnStatus = False
        End If
        If NonBulk = "208" Then v_blnStatus = False
        If ShipNonBulk And (NonBulk = "173.306" Or NonBulk = "173.173") Then v_blnStatus = False
        ' v_blnNoPaper starts False and is read after being passed to NoShippingPapers, so the
        ' flag is cleared only if that call turns it True.
        If IsLithiumBattery() Then
            NoShippingPapers("", v_blnNoPaper)
            If v_blnNoPaper Then v_blnStatus = False
        End If
        If ClassDOT = "7" AndAlso RadioActiveExceptions Then v_blnStatus = False
        If (Shipment.RegType = RegulationType.ICAO Or Shipment.RegType = RegulationType.DOT) And IsEnvHazAndNotRegulated() Then v_blnStatus = False
        SpecPackingOnly = v_blnStatus
    End Function

    ''' <summary>
    ''' Returns a comma-separated, single-quoted list of outer packaging codes, ready for an SQL IN
    ''' list. It returns "" unless the item is a lithium battery under ICAO and an IATARegs row is
    ''' found. The code column is picked from NonBulk, AirCargo or Exceptions according to the
    ''' ShipNonBulk, ShipBulk and ShipExc flags, tested in that order.
    ''' </summary>
    Public Function GetSpecPackaging() As String
        Dim v_strOuterPacks As String
        Dim v_arsOuterPacks As CommonDBLayer.Arrayset = Nothing
        Dim v_strQuery As String
        GetSpecPackaging = ""
        Dim v_lngPos0 As Integer
        Dim v_lngPos1 As Integer
        Dim v_lngPos2 As Integer
        Dim v_strID As String
        Dim v_strMove As String
        Dim v_strOuter As String
        Dim v_strOuterPack As String
        v_strOuterPacks = ""
        If Not IsLithiumBattery() Then Exit Function
        If Not Shipment.RegType = RegulationType.ICAO Then Exit Function
        v_strOuter = AirCargo
        If ShipNonBulk Then
            v_strOuter = NonBulk
        ElseIf ShipBulk Then
            v_strOuter = AirCargo
        ElseIf ShipExc Then
            v_strOuter = Exceptions
        End If
        v_strID = UNNum
        ' Embedded quotes are doubled so the values stay inside their SQL string literals.
        v_strQuery = "SELECT * FROM IATARegs WHERE CodeID = '" & Replace(v_strOuter, "'", "''") & "' AND UNID = '" & Replace(v_strID, "'", "''") & "'"
        If Sys.objHazCommonDB.OpenArraySet(v_strQuery, v_arsOuterPacks) Then
            ' When no row matches the exact UN number, the lookup is repeated with UNID 'ALL' as a
            ' generic fallback. If that also fails or is empty, the function returns "".
            If v_arsOuterPacks.IsEmptySet Then
                v_strID = "ALL"
                v_strQuery = "SELECT * FROM IATARegs WHERE CodeID = '" & Replace(v_strOuter, "'", "''") & "' AND UNID = '" & v_strID & "'"
                If Not Sys.objHazCommonDB.OpenArraySet(v_strQuery, v_arsOuterPacks) Then
                    Exit Function
                ElseIf v_arsOuterPacks.IsEmptySet Then
                    Exit Function
                End If
            End If
            ' Splits OuterPackagings on commas, wrapping each piece in quotes. For "A, B": the
            ' first piece is "A", then the next comma search from 3 finds none, so the rest is
            ' trimmed to "B". The pieces build "'A','B'," and the trailing comma is cut off,
            ' giving "'A','B'".
            If Len(Trim(v_arsOuterPacks.Fields("OuterPackagings").Value(-1))) > 0 Then
                v_strOuterPacks = ""
                v_strMove = v_arsOuterPacks.Fields("OuterPackagings").Value(-1)
                v_lngPos1 = InStr(v_strMove, ",")
                If v_lngPos1 = 0 Then
                    v_strOuterPack = v_strMove
                Else
                    v_strOuterPack = Mid(v_strMove, 1, v_lngPos1 - 1)
                End If
                v_lngPos0 = v_lngPos1
                ' The loop stops on the first empty piece, so an empty segment such as "A,,B" ends
                ' parsing early.
                While Len(v_strOuterPack) > 0
                    v_strOuterPacks = v_strOuterPacks & "'" & v_strOuterPack & "',"
                    If v_lngPos1 > 0 Then
                        v_lngPos1 = InStr(v_lngPos0 + 1, v_strMove, ",")
                        If v_lngPos1 = 0 Then
                            v_strOuterPack = Trim(Mid(v_strMove, v_lngPos0 + 1))
                        Else
                            v_strOuterPack = Trim(Mid(v_strMove, v_lngPos0 + 1, v_lngPos1 - v_lngPos0 - 1))
                        End If
                        v_lngPos0 = v_lngPos1
                    Else
                        v_strOuterPack = ""
                    End If
                End While
                GetSpecPackaging = Mid(v_strOuterPacks, 1, Len(v_strOuterPacks) - 1)
            End If
        End If
    End Function

    ''' <summary>
    ''' Appends each comma-separated zone from v_strHZone to the running list as "zone, ", skipping
    ''' a zone when "zone," is already present. Example: a list of "A, " with input "A,B" becomes
    ''' "A, B, ". Pieces after the first are trimmed, and a blank first piece adds nothing.
    ''' </summary>
    Private Sub AddHZone(ByRef r_strHZonesAndClasses As String, v_strHZone As String)
        Dim v_lngPos1 As Integer
        Dim v_lngPos2 As Integer
        Dim v_strZone As String = ""
        v_lngPos1 = InStr(v_strHZone, ",")
        If v_lngPos1 = 0 Then
            v_strZone = v_strHZone
        Else
            v_strZone = Mid(v_strHZone, 1, v_lngPos1 - 1)
        End If
        If Len(v_strZone) > 0 Then
            If InStr(r_strHZonesAndClasses, v_strZone & ",") = 0 Then
                r_strHZonesAndClasses = r_strHZonesAndClasses & v_strZone & ", "
            End If
            v_lngPos2 = v_lngPos1
            While Len(v_strZone) > 0
                If v_lngPos1 > 0 Then
                    v_lngPos1 = InStr(v_lngPos2 + 1, v_strHZone, ",")
                    If v_lngPos1 = 0 Then
                        v_strZone = Trim(Mid(v_strHZone, v_lngPos2 + 1))
                    Else
                        v_strZone = Trim(Mid(v_strHZone, v_lngPos2 + 1, v_lngPos1 - 1 - v_lngPos2))
                    End If
                    v_lngPos2 = v_lngPos1
                    If InStr(r_strHZonesAndClasses, v_strZone & ",") = 0 Then
                        r_strHZonesAndClasses = r_strHZonesAndClasses & v_strZone & ", "
                    End If
                    v_lngPos2 = v_lngPos1
                Else
                    v_strZone = ""
                End If
            End While
        End If
    End Sub


    ''' <summary>
    ''' Under DOT, ModeNum 2 or 7 alone is enough. Under ICAO, the same modes also require
    ''' ShipNonBulk.
    ''' </summary>
    Public Function PassengerAirCraft() As Boolean
        Return ((Shipment.RegType = RegulationType.DOT And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 7)) Or (Shipment.RegType = RegulationType.ICAO And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 7) And ShipNonBulk))
    End Function

    ''' <summary>
    ''' The getter ignores any assigned value and derives the type from UNNum: UN3480 or UN3481
    ''' gives 3, and every other number gives 1.
    ''' </summary>
    Public Property LithiumType() As Integer
        Get
            If UNNum = "UN3480" Or UNNum = "UN3481" Then
                Return 3
            Else
                Return 1
            End If
        End Get
        Set(value As Integer)
            m_intLithiumType = value
        End Set
    End Property

    ''' <summary>
    ''' Setting True also forces HazardousWaste True. Setting False leaves HazardousWaste unchanged.
    ''' </summary>
    Public Property LithiumWaste() As Boolean
        Get
            Return m_blnLithiumWaste
        End Get
        Set(value As Boolean)
            m_blnLithiumWaste = value
            If m_blnLithiumWaste Then
                HazardousWaste = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reading this property has a side effect. For a saved shipment in one of the listed modes, it
    ''' queries the other packages of the shipment and, when the query opens with a non-negative
    ''' ArrayCount, returns True and copies OverPackedID from the first row into Package.
    ''' </summary>
    Public ReadOnly Property ForceOverPack As Boolean
        Get
            Dim v_strQuery As String
            Dim v_ars As CommonDBLayer.Arrayset = Nothing
            Dim v_bln As Boolean = False
            If Not v_bln Then
                If Shipment.ShipmentID > 0 Then
                    If Shipment.ModeNum = 6 Or
                        Shipment.ModeNum = 7 Or
                        Shipment.ModeNum = 8 Or
                        Shipment.ModeID = 304 Or
                        Shipment.ModeID = 305 Then
                        v_strQuery = "SELECT OverPackedID, PackageID FROM ShipPackage WHERE ShipmentID = " & Shipment.ShipmentID & " AND PackageID <> " & Package.PackageID
                        If Sys.objCommonDB.OpenArraySet(v_strQuery, v_ars) Then
                            If v_ars.ArrayCount >= 0 Then
                                v_bln = True
                                Package.OverPackedID = v_ars.Fields("OverPackedID").Value(-1)
                            End If
                        End If
                    End If
                End If
            End If
            Return (v_bln)
        End Get
    End Property


    ''' <summary>
    ''' Collects the distinct classes for labels 1 to 9 across every package row of ShipmentID,
    ''' looking each label up in Labels_Classes for the current RegType. The result is appended to
    ''' the zone list in brackets. Example: classes "3, 8, " are trimmed and lose the last comma,
    ''' giving " [3, 8]".
    ''' </summary>
    Private Sub AddHZoneAndClasses(ByRef r_strHZonesAndClasses As String)
        Dim v_arsLabel As CommonDBLayer.Arrayset = Nothing
        Dim v_arsHz As CommonDBLayer.Arrayset = Nothing
        Dim v_lngLabelCounter As Integer
        Dim v_lngPos1 As Integer
        Dim v_lngPos2 As Integer
        Dim v_strClasses As String = ""
        Dim v_strQuery As String
        v_strQuery = "SELECT Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9" & _
            " FROM ShipPackage WHERE ShipmentID = " & ShipmentID
        If Sys.objCommonDB.OpenArraySet(v_strQuery, v_arsLabel) Then
            With v_arsLabel
                If Not .IsEmptySet Then
                    While Not .EOF
                        For v_lngLabelCounter = 1 To 9
                            ' Only positive label IDs are looked up, so 0 marks an unused label
                            ' slot.
                            If .Fields("Label" & v_lngLabelCounter).Value > 0 Then
                                v_strQuery = "SELECT Class FROM Labels_Classes WHERE RegType = " & Shipment.RegType & _
                                        " AND LabelID = " & .Fields("Label" & v_lngLabelCounter).Value
                                If Sys.objHazCommonDB.OpenArraySet(v_strQuery, v_arsHz) Then
                                    If Not v_arsHz.IsEmptySet Then
                                        ' Duplicates are skipped by searching for "class," in the
                                        ' text gathered so far.
                                        If InStr(v_strClasses, v_arsHz.Fields("Class").Value(-1) & ",") = 0 Then
                                            v_strClasses = v_strClasses & v_arsHz.Fields("Class").Value(-1) & ", "
                                        End If
                                    End If
                                End If
                            End If
                        Next v_lngLabelCounter
                        .MoveNext()
                    End While
                    v_strClasses = Trim(v_strClasses)
                    If Len(v_strClasses) > 0 Then
                        v_strClasses = Microsoft.VisualBasic.Left(v_strClasses, Len(v_strClasses) - 1)
                        r_strHZonesAndClasses = r_strHZonesAndClasses & " [" & v_strClasses & "]"
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Under DOT, ModeNum 3 is required. Under ICAO, ShipBulk is required.
    ''' </summary>
    Public Function CargoAirCraft() As Boolean
        Return ((Shipment.RegType = RegulationType.DOT And Shipment.ModeNum = 3) Or (Shipment.RegType = RegulationType.ICAO And ShipBulk))
    End Function

    ''' <summary>
    ''' Uses the package's OuterPack, not this chemical's own OuterPack field. For example, "Box"
    ''' and "UN1993" give " (Box - UN1993)".
    ''' </summary>
    Public Function ChemicalTag() As String
        Return (" (" & Package.OuterPack & " - " & UNNum & ")")
    End Function

    ''' <summary>
    ''' Trims the word and adds a leading space only when it is non-blank. " x " gives " x", and a
    ''' blank word gives "", so optional parts can be concatenated without doubled spaces.
    ''' </summary>
    Private Function AP(v_strWord As String) As String
        Return (IIf(Len(Trim(v_strWord)) > 0, " ", "") & Trim(v_strWord))
    End Function


    Public Function DeltaVariation() As Boolean
        DeltaVariation = False

    End Function

    ''' <summary>
    ''' And binds tighter than Or, so the result is True for a non-NOS material whose name contains
    ''' PESTICIDE or N.O.S., or whenever IsCFRNOSSample is True.
    ''' </summary>
    Public Function DisplayRQ() As Boolean
        Return (Not NOS And (InStr(UCase(Material), "PESTICIDE") > 0 Or InStr(UCase(Material), "N.O.S.") > 0) Or IsCFRNOSSample())
    End Function

    ''' <summary>
    ''' Requires packing group I, ModeNum 2, 3 or 7, and special provision A4 or A5.
    ''' </summary>
    Public Function ShowInHalationToxicity() As Boolean
        Dim v_blnStatus As Boolean = False
        If PKGroup = "I" And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7) Then
            If IsSpecialProv("A4") Or IsSpecialProv("A5") Then
                v_blnStatus = True
            End If
        End If
        Return (v_blnStatus)
    End Function

    ''' <summary>
    ''' AddExemptions alone is enough to return True. Otherwise the Explosive flag is used, but it
    ''' is cleared when neither the company nor the customer country is "USA".
    ''' </summary>
    Public Function ExplosiveNumRequired() As Boolean
        ExplosiveNumRequired = AddExemptions
        If Not ExplosiveNumRequired Then
            ExplosiveNumRequired = Explosive
            If Not Shipment.CompanyCountry = "USA" And Not Shipment.CustomerCountry = "USA" Then
                ExplosiveNumRequired = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Considered only for DOT with ModeNum 8. Any of the four label fields holding ID 5 is enough
    ''' on its own; the other conditions depend on the class, packing group, subsidiary risks and
    ''' InhaleHazard.
    ''' </summary>
    Public Function FedExSpecial() As Boolean
        Dim v_blnStatus As Boolean
        v_blnStatus = False
        If Shipment.ModeNum = 8 And Shipment.RegType = RegulationType.DOT Then
            ' Only check below due to the screens skipped in the shipment section
            v_blnStatus = (((ClassDOT = "4.3") Or _
                          (ClassDOT = "6.1" And (PKGroup = "I" Or PKGroup = "II") And Not InhaleHazard) Or _
                          (ClassDOT = "6.1" And PKGroup = "III") Or _
                          (Subsidiary1 = "6.1" And PKGroup = "III") Or _
                          (Subsidiary2 = "6.1" And PKGroup = "III") Or _
                          Label1 = 5 Or _
                          Label2 = 5 Or _
                          Label3 = 5 Or _
                          Label4 = 5))
        End If
        Return (v_blnStatus)
    End Function

End Class
