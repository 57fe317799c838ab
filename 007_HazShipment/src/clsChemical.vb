' Holds one chemical line of a hazardous-materials package, mostly as public fields, and answers
' rule questions about it. Most rules combine these fields with the linked Shipment's RegType,
' ModeNum and ModeID, so Sys, Shipment and Package must be assigned before any rule method is
' called. Several members query databases through Sys: objCommonDB holds shipment tables
' (ShipChemical, ShipPackage) and objHazCommonDB holds reference tables (IATARegs,
' Labels_Classes). SpecPackingOnly gathers several of the other checks into one answer, including
' IsEnvHazAndNotRegulated and NoShippingPapers.
Option Strict Off
Option Explicit On

Partial Public Class clsChemical
    ''' <summary>
    ''' Supplies the security flags read by IsVALVIDORUnrestricted and both database connections
    ''' used by the query members.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' Read by nearly every rule method for RegType, ModeNum, ModeID and country values; it is
    ''' dereferenced without a Nothing check.
    ''' </summary>
    Public Shipment As clsShipment
    ''' <summary>
    ''' Read for Excepted, OuterPack and PackageID, and written by ForceOverPack, which stores an
    ''' OverPackedID on it.
    ''' </summary>
    Public Package As clsPackage
    ''' <summary>
    ''' AddHZoneAndClasses queries with this field, while ForceOverPack uses Shipment.ShipmentID
    ''' instead, so both should hold the same value.
    ''' </summary>
    Public ShipmentID As Long
    ''' <summary>
    ''' Together with ChemicalID, defines which rows MultipleItems counts as other chemicals in the
    ''' same package.
    ''' </summary>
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
    Public Charges As Double 'PreApproval Charge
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
    Public HZones As String
    Public IDGReferenceNumber As String
    Public IMOInstruction As String 'used in ReportClass.CalculateAndRoundChemicalTotals
    Public IMOLTDQTY As Boolean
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
    ''' Plain wrapper; the backing field m_strProperName is also public, so writing either one
    ''' changes the same value.
    ''' </summary>
    Public Property ProperName() As String
        Get
            ProperName = m_strProperName
        End Get
        Set(ByVal value As String)
            m_strProperName = value
        End Set
    End Property
    Public m_strProperName As String
    Public ProvisionsUsed As String
    Public QFactor As Double
    ''' <summary>
    ''' IsEnvHazAndNotRegulated multiplies this by Multiplier and compares the product with 5.
    ''' </summary>
    Public Qty As Double
    Public RQ As String
    Public NoRQ As Boolean ' Deviation from EPA
    Public QtyAndUnits As String
    Private m_lngRadioActiveID As Long
    Public RadioActivePackaging As RadioActivePackagingType
    Public RadioQtyUnitsSave As String
    Public RadioQtySave As Double
    Public RadioQty As Double
    Public RadioDesc As String
    Public RadioFormType As String
    Public RadioLabel As String 'Used as a Category
    Public RadioLabelType As String
    Public RadioPack As String
    Public RadioPapers As String
    Public RadioType As RadioTypeType
    Public RadioTypeDesc As String
    Public RadioNuclide As String
    Public RadioElement As String
    Public RadioA1Value As Double
    Public RadioA2Value As Double
    Public RadioAddElement As String 'TriCarbonium

    Public RadioPyrophoric As Boolean

    Public RadioCSI As Integer

    Public RadioPhysicalForm As String
    Public RadioPhysicalAmount As Double
    Public Rate As Double
    Public ReverseLogistics As Boolean
    Public RiskGroup4 As Boolean
    Public RQValue As Double
    Public RQLimit As Double
    Public ShippingName As String 'TechnicalName + Other Options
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
    Public SubRisk As Integer
    Public SubRiskRadio1 As Integer
    Public SubRiskRadio2 As Integer
    Public Subsidiary1 As String
    Public Subsidiary2 As String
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
    Public Weight As Double '= Net Package Weight
    Public NetWeight As Double
    Public NetWeightType As String
    Public Volume As Double
    Public LTDQTYVolume As Double
    Public LTDQTYVolumeAir As Double
    Private m_intLithiumType As Integer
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
    ''' Scales Qty in IsEnvHazAndNotRegulated; for example, Qty 2 and Multiplier 2 give 4, which is
    ''' within the limit of 5.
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
    Public Explosive As Boolean     'Only show Explosive information
    Public ERAPLimit As Double      '(Data from ShipPackage Record)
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
    Private m_blnInhaleHazard As Boolean
    ''' <summary>
    ''' True only under RegType 4 when ERAPLimit is strictly between 0 and 9999, so a limit of 0 or
    ''' of 9999 and above yields False.
    ''' </summary>
    Function ERAPRequired() As Boolean
        ERAPRequired = Shipment.RegType = 4 AndAlso ERAPLimit > 0 AndAlso ERAPLimit < 9999
    End Function

    Public Property NOS() As Boolean
        Get
            NOS = m_blnNOS
        End Get
        Set(ByVal value As Boolean)
            m_blnNOS = value
        End Set
    End Property

    ''' <summary>
    ''' Needs both a regulation-specific test and the common limits. Under RegType 2 special
    ''' provision A197 must be used. Under RegType 1, 3 or 4 the UN number must be UN3082 or UN3077,
    ''' or Marine must be set. In every case Qty*Multiplier must be at most 5, RQ must not be "RQ"
    ''' and ShipMarine must be False. VB's And/Or evaluate both sides, so IsSpecialProvUsed runs for
    ''' every RegType.
    ''' </summary>
    Function IsEnvHazAndNotRegulated() As Boolean
        Dim varReturnVal As Boolean
        varReturnVal = False
        ' The UN number test is a substring search in the pipe-joined list; "UN3077" is found at
        ' position 8.
        If ((Shipment.RegType = 2 And IsSpecialProvUsed("A197")) Or ((Shipment.RegType = 1 Or Shipment.RegType = 3 Or Shipment.RegType = 4) And (InStr("UN3082|UN3077", UNNum) > 0 Or Marine))) And Qty * Multiplier <= 5 And Not RQ = "RQ" And Not ShipMarine Then
            varReturnVal = True
        End If
        IsEnvHazAndNotRegulated = varReturnVal
    End Function

    ''' <summary>
    ''' Because And binds tighter than Or, the middle clause means AddSample, or else UNNum NA1993
    ''' together with that exact Material text. RegType 1 and NOS are required as well.
    ''' </summary>
    Function IsCFRNOSSample() As Boolean 'used in this file and coCommodities.
        IsCFRNOSSample = Shipment.RegType = 1 And
                         (AddSample Or UNNum = "NA1993" And Material = "Combustible liquid, n.o.s.") And
                         NOS
    End Function

    ''' <summary>
    ''' Same test as IsCFRNOSSample, further limited to chemicals where HazardousSubstance is False.
    ''' </summary>
    Function IsCFRNOSSampleANDNoTechName() As Boolean
        'If True and ShippingName = Then user will enter the proper name 
        IsCFRNOSSampleANDNoTechName = Shipment.RegType = 1 And
                         (AddSample Or UNNum = "NA1993" And Material = "Combustible liquid, n.o.s.") And
                         NOS And Not HazardousSubstance
    End Function

    ''' <summary>
    ''' All four conditions must hold: the "VALVIDOR" security flag, ModeNum 6 or 7 or ModeID 304 or
    ''' 305, a shipment marked VALVIDORShipment, and a UN number found by substring search in the
    ''' listed set.
    ''' </summary>
    Function IsVALVIDORUnrestricted() As Boolean ' Only used in txtSpecial_LostFocus
        IsVALVIDORUnrestricted = Sys.objSecurity.Flags = "VALVIDOR" And
                               (Shipment.ModeNum = 6 Or Shipment.ModeNum = 7 Or Shipment.ModeID = 304 Or Shipment.ModeID = 305) And
                               Shipment.VALVIDORShipment And
                               InStr("UN2795|UN1072|UN2990|UN3166|UN3072|UN1044|UN3528|UN3529|UN3363", UNNum) <> 0
    End Function

    ''' <summary>
    ''' Counts ShipChemical rows that share this PackageID but have a different ChemicalID. The
    ''' result is True when at least one such row exists. A failed query or an empty result leaves
    ''' it False.
    ''' </summary>
    Function MultipleItems() As Boolean '  Used Shipment-ReportClass and within this File
        Dim objRS As CommonDBLayer.Arrayset
        Dim strSQL As String

        MultipleItems = False

        strSQL = "SELECT Count(*) As CountOfMaterials FROM ShipChemical WHERE PackageID = " & PackageID & " AND ChemicalID <> " & ChemicalID
        If Sys.objCommonDB.OpenArraySet(strSQL, objRS) Then
            If Not objRS.IsEmptySet Then
                MultipleItems = CInt(objRS.DefField("CountOfMaterials").Value(-1)) > 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds a fixed approval warning around a table name. Material starting with "Self" selects
    ''' the self-reactive tables, and anything else selects the organic peroxide tables. RegType 1
    ''' and 2 each have their own table, while 3 and 4 share one.
    ''' </summary>
    ReadOnly Property OrganicTable() As String
        Get
            Dim strTable As String = ""
            If Left(Material, 4) = "Self" Then  'Self-Reactive Tables
                Select Case Shipment.RegType
                    Case 1 : strTable = "Self-Reactive Table (172.224)"
                    Case 2 : strTable = "Self-Reactive Table (C.1)"
                    Case 3, 4 : strTable = "Self-Reactive Table (2.5.3.2.4)"
                End Select
            Else                                'Organic Peroxide Tables
                Select Case Shipment.RegType
                    Case 1 : strTable = "Organic Peroxide Table (172.225)"
                    Case 2 : strTable = "Organic Peroxide Table (C.2)"
                    Case 3, 4 : strTable = "Organic Peroxide Table (2.4.2.3.2.3)"
                End Select
            End If
            OrganicTable = "Before changing the Technical Name as listed " &
                "in the " & strTable & ", you must have approval " &
                "from the Associate Administrator of Hazardous Materials " &
                "in Washington, D.C."
        End Get
    End Property

    ''' <summary>
    ''' True only for RegType 1 shipped with ModeNum 5.
    ''' </summary>
    Function ShowReverseLogistics() As Boolean
        ShowReverseLogistics = Shipment.RegType = 1 And
                               Shipment.ModeNum = 5
    End Function

    ''' <summary>
    ''' Limited to UN3090, under RegType 2 with ModeNum 7 or ModeID 305, or under RegType 1 with
    ''' ModeID 304.
    ''' </summary>
    Function ShowPreApproval() As Boolean
        ShowPreApproval = (((Shipment.RegType = 2 And (Shipment.ModeNum = 7 Or Shipment.ModeID = 305)) Or (Shipment.RegType = 1 And Shipment.ModeID = 304)) _
                                And UNNum = "UN3090")
    End Function

    ''' <summary>
    ''' Requires RegType 1 and a ClassDOT found as a substring of the pipe-delimited class list. A
    ''' ClassDOT of "3" is found at position 2, which passes the &gt; 1 test. ModeNum 9 is excluded
    ''' in all cases.
    ''' </summary>
    Function ShowExceptions() As Boolean
        ShowExceptions = Shipment.RegType = 1 And InStr("|3|8|9|4.1|4.2|4.3|5.1|6.1|", ClassDOT) > 1 And
                        Not Shipment.ModeNum = 9 'Limited Quatity Ocean
    End Function

    ''' <summary>
    ''' True only when RegType 2, ModeID 12 and class 6.2 all coincide.
    ''' </summary>
    Function GetRiskGroup4() As Boolean
        GetRiskGroup4 = Shipment.RegType = 2 And Shipment.ModeID = 12 And ClassDOT = "6.2"
    End Function

    Function Check173_63() As Boolean
        Check173_63 = False
        If Exceptions = "173.63" Then
            If ClassDOT = "1.4S" And Shipment.ModeNum <> 2 And Shipment.ModeNum <> 3 And
                                        (UNNum = "UN0012" Or UNNum = "UN0014") Then
                Check173_63 = False
            Else
                Check173_63 = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Starts True and sets a first value by regulation: under RegType 1 or 2 it is the opposite of
    ''' ShipExc, under RegType 3 the opposite of IMOLTDQTY, and under RegType 4 it stays True. Each
    ''' later check can only clear the value, never set it back, so the order of those checks does
    ''' not change the outcome.
    ''' </summary>
    Function SpecPackingOnly() As Boolean

        Dim blnReturn As Boolean
        Dim blnTemp As Boolean
        blnReturn = True
        SpecPackingOnly = False
        If Shipment.RegType = 1 Or Shipment.RegType = 2 Then
            blnReturn = Not ShipExc
        ElseIf Shipment.RegType = 3 Then
            blnReturn = Not IMOLTDQTY
        End If

        ' Substring test on NonBulk; "967" and "970" both match, as would any other text contained
        ' in "967|970".
        If IsLithiumBattery() And
           (InStr("967|970", NonBulk) > 0) Then
            blnReturn = False
        End If

        ' Any MaterialFullName containing "LTD QTY" clears the result.
        If Len(MaterialFullName) > 0 And
           InStr(MaterialFullName, "LTD QTY") > 0 Then
            blnReturn = False
        End If

        If UNNum = "ID8000" Then
            blnReturn = False
        End If

        If Package.Excepted Then
            blnReturn = False
        End If

        If NonBulk = "208" Then
            blnReturn = False
        End If
        ' These two NonBulk codes clear the result only when ShipNonBulk is set.
        If ShipNonBulk Then
            If NonBulk = "173.306" Or NonBulk = "173.173" Then
                blnReturn = False
            End If
        End If

        If IsLithiumBattery() Then
            NoShippingPapers("", blnTemp)   'Have to run this code! Need Shipping Papers Flag.
            If blnTemp Then blnReturn = False
        End If

        ' The RadioActiveExceptions check is consulted only for class 7.
        If ClassDOT = "7" Then
            If RadioActiveExceptions Then
                blnReturn = False
            End If
        End If

        ' Applied only for RegType 1 or 2, even though IsEnvHazAndNotRegulated also evaluates
        ' RegType 3 and 4.
        If (Shipment.RegType = 2 Or Shipment.RegType = 1) And IsEnvHazAndNotRegulated() Then
            blnReturn = False
        End If

        SpecPackingOnly = blnReturn
    End Function

    ''' <summary>
    ''' Returns the outer packagings allowed by IATARegs as a quoted, comma-separated list for use
    ''' in a SQL IN clause. The list is built only for lithium batteries under RegType 2, and any
    ''' other case returns "". The lookup code comes from NonBulk, AirCargo or Exceptions depending
    ''' on which ship flag is set, falling back to AirCargo. A failed query, a missing row or an
    ''' empty OuterPackagings value also returns "".
    ''' </summary>
    Function GetSpecPackaging() As String

        Dim objRS As CommonDBLayer.Arrayset = Nothing
        Dim intStart As Integer
        Dim intSep As Integer
        Dim strICAO As String
        Dim strPackList As String
        Dim strPack As String
        Dim strTemp As String
        Dim strUN As String

        GetSpecPackaging = ""

        strPackList = ""
        If Not IsLithiumBattery Or Shipment.RegType <> 2 Then Exit Function

        strICAO = AirCargo
        If ShipNonBulk Then
            strICAO = NonBulk
        ElseIf ShipBulk Then
            strICAO = AirCargo
        ElseIf ShipExc Then
            strICAO = Exceptions
        End If

        strUN = UNNum

        ' Single quotes are doubled so the code and UN number stay inside their SQL string
        ' literals.
        If Sys.objHazCommonDB.OpenArraySet("SELECT * FROM IATARegs WHERE CodeID = '" & Replace(strICAO, "'", "''") & "' AND UNID = '" & Replace(strUN, "'", "''") & "'", objRS) Then
            ' When no row matches this UN number, the lookup is repeated with UNID "ALL" for rows
            ' that apply to every UN number under that code.
            If objRS.IsEmptySet Then
                strUN = "ALL"
                If Not Sys.objHazCommonDB.OpenArraySet("SELECT * FROM IATARegs WHERE CodeID = '" & Replace(strICAO, "'", "''") & "' AND UNID = '" & Replace(strUN, "'", "''") & "'", objRS) Then Exit Function
                If objRS.IsEmptySet Then Exit Function
            End If
        Else
            Exit Function
        End If

        If CStr(objRS.DefField("OuterPackagings").Value(-1)) = "" Then Exit Function

        strPackList = ""
        strTemp = CStr(objRS.DefField("OuterPackagings").Value(-1))

        ' Splitting starts at the first comma; with no comma, the whole value is the only item.
        intStart = InStr(strTemp, ",")

        If intStart = 0 Then
            strPack = strTemp
        Else
            strPack = Mid(strTemp, 1, intStart - 1)
        End If
        intSep = intStart

        ' Trace for "4G, 4H2": intStart 3 gives "4G". The next search finds no comma, so
        ' Trim(Mid(..., 4)) gives "4H2". intStart is then 0, which ends the loop. The list is
        ' "'4G','4H2',". An empty item between commas also ends the loop early.
        Do Until strPack = ""
            strPackList = strPackList & "'" & strPack & "',"

            If intStart > 0 Then

                intStart = InStr(intSep + 1, strTemp, ",")
                If intStart = 0 Then
                    strPack = Trim(Mid(strTemp, intSep + 1))
                Else
                    strPack = Trim(Mid(strTemp, intSep + 1, intStart - intSep - 1))
                End If
                intSep = intStart
            Else
                strPack = ""
            End If
        Loop

        ' Drops the trailing comma left by the loop.
        GetSpecPackaging = Mid(strPackList, 1, Len(strPackList) - 1)
    End Function

    ''' <summary>
    ''' Appends each comma-separated zone in v_strHZone to the running text as "zone, ", skipping
    ''' any zone whose "zone," is already present. For example, the running text "A, " with the
    ''' input "A,B" becomes "A, B, ".
    ''' </summary>
    Private Sub AddHZone(ByRef r_strHZonesAndClasses As String, ByVal v_strHZone As String)
        Dim intStart As Integer
        Dim intSep As Integer
        Dim strHZone As String
        strHZone = ""

        intStart = InStr(v_strHZone, ",")
        If intStart = 0 Then
            strHZone = v_strHZone
        Else
            strHZone = Mid(v_strHZone, 1, intStart - 1)
        End If

        If Len(strHZone) > 0 Then
            If InStr(r_strHZonesAndClasses, strHZone & ",") = 0 Then
                r_strHZonesAndClasses = r_strHZonesAndClasses & strHZone & ", "
            End If
        End If

        intSep = intStart
        ' The loop ends when a segment comes out empty, or after the last segment once no further
        ' comma is found.
        Do While Len(strHZone) > 0
            If intStart > 0 Then
                intStart = InStr(intSep + 1, v_strHZone, ",")
                If intStart = 0 Then
                    strHZone = Trim(Mid(v_strHZone, intSep + 1))
                Else
                    strHZone = Trim(Mid(v_strHZone, intSep + 1, intStart - 1 - intSep))
                End If
                intSep = intStart
                If InStr(r_strHZonesAndClasses, strHZone & ",") = 0 Then
                    r_strHZonesAndClasses = r_strHZonesAndClasses & strHZone & ", "
                End If
                intSep = intStart

            Else
                strHZone = ""
            End If
        Loop
    End Sub

    ''' <summary>
    ''' And binds tighter than Or, so the test reads as RegType 1 with ModeNum 2 or 7, or RegType 2
    ''' with ModeNum 2 or 7 and ShipNonBulk. ShipNonBulk therefore matters only under RegType 2.
    ''' </summary>
    Public Function PassengerAirCraft() As Boolean

        PassengerAirCraft = Shipment.RegType = 1 And
                            (Shipment.ModeNum = 2 Or Shipment.ModeNum = 7) Or
                            Shipment.RegType = 2 And
                            (Shipment.ModeNum = 2 Or Shipment.ModeNum = 7) And
                            ShipNonBulk
    End Function

    ''' <summary>
    ''' The getter derives the value from UNNum: UN3480 or UN3481 gives 3, and every other number
    ''' gives 1.
    ''' </summary>
    Public Property LithiumType() As Integer
        Get
            If UNNum = "UN3480" Or UNNum = "UN3481" Then
                LithiumType = 3
            Else
                LithiumType = 1
            End If
        End Get
        Set(value As Integer)
            m_intLithiumType = value
        End Set
    End Property

    ''' <summary>
    ''' Setting True also sets HazardousWaste to True. Setting False leaves HazardousWaste
    ''' unchanged.
    ''' </summary>
    Public Property LithiumWaste() As Boolean

        Get
            LithiumWaste = m_blnLithiumWaste
        End Get

        Set(value As Boolean)
            m_blnLithiumWaste = value
            If m_blnLithiumWaste Then
                HazardousWaste = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reading this property can modify Package, because it writes Package.OverPackedID. It checks
    ''' only saved shipments (ShipmentID &gt; 0) sent by ModeNum 6, 7 or 8 or by ModeID 304 or 305.
    ''' It queries the shipment's other packages, and when that query succeeds with an ArrayCount of
    ''' 0 or more it returns True and copies OverPackedID from the current row.
    ''' </summary>
    Public ReadOnly Property ForceOverPack() As Boolean
        Get
            Dim blnReturn As Boolean = False 'whether or not the package is overpacketd
            Dim objRS As CommonDBLayer.Arrayset = Nothing
            Dim strSQL As String

            If Not blnReturn Then
                If Shipment.ShipmentID > 0 Then
                    If Shipment.ModeNum = 6 Or
                        Shipment.ModeNum = 7 Or
                        Shipment.ModeNum = 8 Or
                        Shipment.ModeID = 304 Or
                        Shipment.ModeID = 305 Then

                        strSQL = "SELECT OverPackedID, PackageID FROM ShipPackage" &
                                                 " WHERE ShipmentID = " & Shipment.ShipmentID &
                                                 " AND PackageID <> " & Package.PackageID

                        If Sys.objCommonDB.OpenArraySet(strSQL, objRS) Then
                            If objRS.ArrayCount >= 0 Then
                                blnReturn = True
                                Package.OverPackedID = CLng(objRS.DefField("OverPackedID").Value(-1))
                            End If
                        End If
                    End If
                End If
            End If

            Return blnReturn
        End Get
    End Property

    ''' <summary>
    ''' Collects the distinct classes mapped from Label1 through Label9 of every package in
    ''' ShipmentID. Each nonzero label is looked up in Labels_Classes for the shipment's RegType.
    ''' The distinct classes are appended in brackets; for example, classes 3 and 8 add " [3, 8]".
    ''' Nothing is appended when no label maps to a class.
    ''' </summary>
    Private Sub AddHZoneAndClasses(ByRef r_strHZonesAndClasses As String)
        Dim objRS As CommonDBLayer.Arrayset = Nothing
        Dim objRS2 As CommonDBLayer.Arrayset = Nothing
        Dim intNumber As Integer
        Dim strClasses As String
        Dim strSQL As String

        strClasses = ""

        strSQL = "SELECT Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9 FROM ShipPackage" &
                                " WHERE ShipmentID = " & ShipmentID

        If Sys.objCommonDB.OpenArraySet(strSQL, objRS) Then

            With objRS

                If Not .IsEmptySet Then
                    Do Until .EOF
                        For intNumber = 1 To 9
                            If .Fields("Label" & intNumber).Value > 0 Then
                                strSQL = "SELECT Class FROM Labels_Classes" &
                                                        " WHERE RegType = " & Shipment.RegType &
                                                        " AND LabelID = " & .Fields("Label" & intNumber).Value
                                If Sys.objHazCommonDB.OpenArraySet(strSQL, objRS2) Then
                                    If Not objRS2.IsEmptySet Then
                                        ' The duplicate check searches for "class," in the
                                        ' collected text, matching the "class, " format written on
                                        ' the next line.
                                        If InStr(strClasses, objRS2.DefField("Class").Value(-1) & ",") = 0 Then
                                            strClasses = strClasses & objRS2.DefField("Class").Value(-1) & ", "
                                        End If
                                    End If
                                End If
                            End If
                        Next intNumber
                        .MoveNext()
                    Loop
                    ' Trim removes the final space, and Left then drops the final comma, so "3, 8,
                    ' " becomes "3, 8".
                    strClasses = Trim(strClasses)
                    If Len(strClasses) > 0 Then
                        strClasses = Left(strClasses, Len(strClasses) - 1)
                        r_strHZonesAndClasses = r_strHZonesAndClasses & " [" & strClasses & "]"
                    End If
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' True for RegType 1 with ModeNum 3, or for RegType 2 when ShipBulk is set.
    ''' </summary>
    Public Function CargoAirCraft() As Boolean
        CargoAirCraft = (Shipment.RegType = 1 And Shipment.ModeNum = 3) _
                        Or (Shipment.RegType = 2 And ShipBulk)
    End Function

    Public Function ChemicalTag() As String 'tagOut
        ' Shipment-Chemical Only from any Class
        ChemicalTag = " (" & Package.OuterPack & " - " & UNNum & ")"
    End Function

    ''' <summary>
    ''' Trims the word and prefixes it with one space when anything remains, so "  kg " becomes "
    ''' kg" and a blank value becomes "".
    ''' </summary>
    Private Function AP(ByVal v_strWord As String) As String
        AP = IIf(Len(Trim(v_strWord)) > 0, " ", "") & Trim(v_strWord)
    End Function

    Function DeltaVariation() As Boolean
        'Delta Air Lines operates a segregated cargo hold that can accomodate chemicals or
        'infectious substances in small quantities designated in 49 CFR 173.4. The ORM-E
        'exception does not apply to this operation.
        DeltaVariation = False
    End Function

    ''' <summary>
    ''' Evaluates as (Not NOS and Material containing PESTICIDE or N.O.S., compared in upper case)
    ''' or IsCFRNOSSample. IsCFRNOSSample requires NOS to be True, so the two branches cover
    ''' opposite NOS values.
    ''' </summary>
    Public Function DisplayRQ() As Boolean
        DisplayRQ = Not NOS And
                    (InStr(UCase(Material), "PESTICIDE") > 0 Or
                     InStr(UCase(Material), "N.O.S.") > 0) _
                     Or IsCFRNOSSample()
    End Function

    ''' <summary>
    ''' Requires packing group I, ModeNum 2, 3 or 7, and special provision A4 or A5.
    ''' </summary>
    Function ShowInHalationToxicity() As Boolean    '(Shipment-clsChemical)
        ShowInHalationToxicity = False
        If PKGroup = "I" And (Shipment.ModeNum = 2 Or
                              Shipment.ModeNum = 3 Or
                              Shipment.ModeNum = 7) Then

            If IsSpecialProv("A4") Or IsSpecialProv("A5") Then
                ShowInHalationToxicity = True
            End If
        End If
    End Function

    ''' <summary>
    ''' AddExemptions alone makes this True. Otherwise the Explosive flag decides, except that the
    ''' result is False when neither the company nor the customer country is "USA".
    ''' </summary>
    Function ExplosiveNumRequired() As Boolean

        ExplosiveNumRequired = AddExemptions
        If Not ExplosiveNumRequired Then
            ExplosiveNumRequired = Explosive
            If Not Shipment.CompanyCountry = "USA" And Not Shipment.CustomerCountry = "USA" Then
                ExplosiveNumRequired = False
            End If
        End If
    End Function

    Function FedExSpecial() As Boolean
        FedExSpecial = False
        If Shipment.ModeNum = 8 And Shipment.RegType = 1 Then

            FedExSpecial = ClassDOT = "4.3" Or
                       ClassDOT = "6.1" And (PKGroup = "I" Or PKGroup = "II") And Not InhaleHazard Or
                       ClassDOT = "6.1" And PKGroup = "III" Or
                       Subsidiary1 = "6.1" And PKGroup = "III" Or
                       Subsidiary2 = "6.1" And PKGroup = "III" Or
                       Label1 = 5 Or Label2 = 5 Or Label3 = 5 Or Label4 = 5
        End If
    End Function

End Class
