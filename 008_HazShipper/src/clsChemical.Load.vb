' Loads a chemical's saved shipping data into clsChemical and answers a few classification
' questions from the object's current properties. LoadChemical reads one ShipChemical row by
' ChemicalID and copies its columns onto the object. Some columns only overwrite the current value
' under conditions: the import flag, GetAuth, NOS, a list of UN numbers, or IsOrganic. IsOrganic
' is called partway through the load, so it sees the ClassDOT and NOS values that were just
' applied. For imported CLASS9 or IMDG shipments that have no IMO instruction, the load may adjust
' the bulk flags and look up an instruction from the hazmat database. Option Compare Text makes
' every "=" string test here case-insensitive, so "un2031" matches "UN2031".
Option Compare Text
Imports HazShipper.clsChemical
Imports HazShipper.clsPackage
Imports CommonSystem
Imports CommonDBLayer
Imports HazShipper.clsShipment
Imports System.DateTime

Partial Public Class clsChemical

#Region "Declarations"


#End Region

#Region "Public Procedures"
  Public Function GetFedExConcentration() As Boolean

    ' Combines the mode check with the same three-number list as GetConcentration. Because it uses
    ' And and Or rather than AndAlso and OrElse, every comparison is evaluated.
    Return (Shipment.ModeID = ShipModeType.ModeFedEx And (UNNum = "UN2031" Or UNNum = "UN1796" Or UNNum = "UN1826"))

  End Function

  Public Function GetConcentration() As Boolean

    ' Checks the same UN numbers as GetFedExConcentration, but for any shipping mode.
    Return (UNNum = "UN2031" Or UNNum = "UN1796" Or UNNum = "UN1826")


  End Function

  Public Function IsOrganic() As Boolean
    Dim blnOK As Boolean = False

    If (NOS) Then
      ' NOS must be true first. Then either class 5.2 qualifies on its own, or class 4.1 qualifies
      ' when Material starts with "SELF-REACTIVE". For example, NOS with ClassDOT "4.1" and
      ' Material "self-reactive solid" gives True, while ClassDOT "4.1" with any other material
      ' gives False.
      If (ClassDOT = "4.1" And Microsoft.VisualBasic.Left$(UCase(Material), 13) = "SELF-REACTIVE") Or ClassDOT = "5.2" Then
        blnOK = True
      End If
    End If


    Return blnOK

  End Function


  Public Sub LoadChemical()
    Dim strSQL As String
    Dim objEnumSets As ArraySet = Nothing
    With Me
      strSQL = "SELECT * FROM ShipChemical WHERE ChemicalID = " & .ChemicalID

      ' If OpenArraySet returns False, the method leaves every property unchanged.
      If Sys.objCommonDB.OpenArraySet(strSQL, objEnumSets) = True Then
        With objEnumSets
          ShipmentID = .DefField("ShipmentID").Value
          PackageID = .DefField("PackageID").Value
          HazmatID = .DefField("HazMatID").Value
          ' Special2 is not stored in the row, so each load resets it to an empty string.
          Special2 = ""
          AddBasic = .DefField("AddBasic").Value
          ActivatorType = .DefField("ActivatorType").Value
          ActivatorWeight = .DefField("ActivatorWeight").Value
          BaseWeight = .DefField("BaseWeight").Value
          OrganicType = .DefField("OrganicType").Value
          ' Flag columns are turned into Booleans by comparing them with 0, so any nonzero value
          ' becomes True.
          AddExemptions = .DefField("AddExemptions").Value <> 0
          AddLTDQTYRadioActive = .DefField("AddLTDQTYRadioActive").Value <> 0
          AddMixture = .DefField("AddMixture").Value <> 0
          AddSolution = .DefField("AddSolution").Value <> 0
          AddSample = .DefField("AddSample").Value <> 0
          Shipping173_301 = .DefField("Shipping173_301").Value <> 0
          Auth = .DefField("Auth").Value
          CapacitorWattHours = .DefField("CapacitorWattHours").Value
          If (Shipment.Importing = False) Then
            ' The Class column replaces ClassDOT only outside an import and only when it holds
            ' non-blank text; otherwise the existing ClassDOT is kept.
            ClassDOT = Microsoft.VisualBasic.IIf(Len(Trim(.DefField("Class").Value)) > 0, .DefField("Class").Value, ClassDOT)
          End If
          Concentration = .DefField("Concentration").Value
          ConsumerDesc = .DefField("ConsumerDesc").Value
          Charges = .DefField("Charges").Value
          Dimensions = .DefField("Dimensions").Value
          DOTName = .DefField("DOTName").Value
          ExplosiveID = .DefField("ExplosiveID").Value
          ERAPTruckWeight = .DefField("ERAPTruckWeight").Value
          ERAPNumber = .DefField("ERAPNumber").Value
          ERAPNotRequired = .DefField("ERAPNotRequired").Value <> 0
          NoExplosiveReq = .DefField("NoExplosiveReq").Value <> 0
          ExtendedDesc = .DefField("ExtendedDesc").Value
          ExtendedUPS = .DefField("ExtendedUPS").Value
          FlashPoint = .DefField("FlashPoint").Value
          HazardZone = .DefField("HazardZone").Value
          HazardousWaste = .DefField("HazardousWaste").Value
          HazardousSubstance = .DefField("HazardousSubstance").Value
          HZones = .DefField("HZones").Value
          ' The same keep-if-blank pattern as ClassDOT, applied only when GetAuth() is true.
          ' Labels and NonBulk below follow it too.
          If (GetAuth()) Then AirCargo = Microsoft.VisualBasic.IIf(Len(Trim(.DefField("AirCargo").Value)) > 0, .DefField("AirCargo").Value, AirCargo)
          IDGReferenceNumber = .DefField("IDGReferenceNumber").Value
          IMOInstruction = .DefField("IMOInstruction").Value
          IMOLTDQTY = .DefField("IMOLTDQTY").Value <> 0
          InhalationToxicity = .DefField("InhalationToxicity").Value
          InnerQty = .DefField("InnerQty").Value
          InnerPackID = .DefField("InnerPackID").Value
          InnerPackaging_RowID = .DefField("InnerPackaging_RowID").Value
          If (GetAuth()) Then Labels = Microsoft.VisualBasic.IIf(Len(Trim(.DefField("Labels").Value)) > 0, .DefField("Labels").Value, Labels)
          LTDQTY = .DefField("LTDQTY").Value
          Multiplier = .DefField("Multiplier").Value
          If (GetAuth()) Then NonBulk = Microsoft.VisualBasic.IIf(Len(Trim(.DefField("NonBulk").Value)) > 0, .DefField("NonBulk").Value, NonBulk)
          ' NOS is read from the row only while it is still False. Once True, a stored False
          ' cannot clear it.
          If m_blnNOS = False Then m_blnNOS = .DefField("NOS").Value
          OK2ShipDelta = .DefField("OK2ShipDelta").Value <> 0
          OrganicID = .DefField("OrganicID").Value
          OrganicPackID = .DefField("OrganicPackID").Value
          OuterPackID = .DefField("OuterPackID").Value
          ' PKGroup is taken from the row only for these UN numbers or for class 7, where ClassDOT
          ' may have just been set from the row. Len is not trimmed here, so a column holding only
          ' spaces still replaces PKGroup.
          If ((UNNum = "UN3316" Or UNNum = "UN3269" Or UNNum = "UN3527") Or (ClassDOT = "7")) Then
            PKGroup = Microsoft.VisualBasic.IIf(Len(.DefField("PKGroup").Value) > 0, .DefField("PKGroup").Value, PKGroup)
          End If

          ' For NOS chemicals whose UNNum is not "IMO", a non-blank TechnicalName replaces
          ' ProperName.
          If ((NOS = True) And UNNum <> "IMO") Then
            If (Len(Trim(.DefField("TechnicalName").Value)) > 0) Then
              ProperName = .DefField("TechnicalName").Value
            End If
          End If
          PreApproval = .DefField("PreApproval").Value <> 0
          ReverseLogistics = .DefField("ReverseLogistics").Value <> 0
          QFactor = .DefField("QFactor").Value
          Qty = .DefField("Qty").Value
          QtyAndUnits = .DefField("QtyAndUnits").Value
          RadioDesc = .DefField("RadioDesc").Value
          RadioActiveID = .DefField("RadioActiveID").Value
          RadioAddElement = .DefField("RadioAddElement").Value
          RadioCSI = .DefField("RadioCSI").Value
          RadioLabel = .DefField("RadioLabel").Value
          RadioFormType = .DefField("RadioFormType").Value
          RadioPack = .DefField("RadioPack").Value
          RadioPapers = .DefField("RadioPapers").Value
          RadioQty = .DefField("RadioQty").Value
          RadioQtySave = .DefField("RadioQtySave").Value
          RadioQtyUnitsSave = .DefField("RadioQtyUnitsSave").Value
          RadioType = .DefField("RadioType").Value
          RadioPhysicalForm = .DefField("RadioPhysicalForm").Value
          RadioPhysicalAmount = .DefField("RadioPhysicalAmount").Value
          RegUnits = .DefField("RegUnits").Value
          Rate = .DefField("Rate").Value
          RiskGroup4 = .DefField("RiskGroup4").Value
          RQ = .DefField("RQ").Value
          NoRQ = .DefField("NoRQ").Value <> 0
          RQValue = .DefField("RQValue").Value
          ShipBulk = .DefField("ShipBulk").Value <> 0
          ShipNonBulk = .DefField("ShipNonBulk").Value <> 0
          ShipExc = .DefField("ShipExc").Value <> 0
          ShipMarine = .DefField("ShipMarine").Value <> 0
          ShippingName = .DefField("ShippingName").Value
          SRL = .DefField("SRL").Value
          SubRiskRadio1 = .DefField("SubRiskRadio1").Value

          SubRiskRadio2 = .DefField("SubRiskRadio2").Value
          ' The Subsidiary columns are read only when IsOrganic is true. This depends on NOS and
          ' ClassDOT having been applied above, so moving this block earlier would change which
          ' chemicals get them.
          If IsOrganic() = True Then
            Subsidiary1 = .DefField("Subsidiary1").Value
            Subsidiary2 = .DefField("Subsidiary2").Value
          End If
          TemplateName = .DefField("TemplateName").Value
          TotalVolume = .DefField("TotalVolume").Value
          TotalHazmat = .DefField("TotalHazmat").Value
          Transport = .DefField("Transport").Value
          UnitsAbbr = .DefField("UnitsAbbr").Value
          UPSDesc = .DefField("UPSDesc").Value
          UPSName = .DefField("UPSName").Value
          UPSPaperLabel1 = .DefField("UPSPaperLabel1").Value
          UPSPaperLabel2 = .DefField("UPSPaperLabel2").Value
          UPSPaperLabel3 = .DefField("UPSPaperLabel3").Value
          UPSPaperLabel4 = .DefField("UPSPaperLabel4").Value
          ValidChemical = .DefField("ValidChemical").Value <> 0
          Weight = .DefField("Weight").Value
          NetWeight = .DefField("NetWeight").Value
          NetWeightType = .DefField("NetWeightType").Value
          Volume = .DefField("Volume").Value
          LithiumType = .DefField("LithiumType").Value
          LithiumPosition = .DefField("LithiumPosition").Value
          LithiumCells = .DefField("LithiumCells").Value
          LithiumBatteries = .DefField("LithiumBatteries").Value
          LithiumPrototype = .DefField("LithiumPrototype").Value <> 0
          LithiumDamaged = .DefField("LithiumDamaged").Value <> 0
          LithiumContentCell = .DefField("LithiumContentCell").Value
          LithiumContentBattery = .DefField("LithiumContentBattery").Value
          LithiumWaste = .DefField("LithiumWaste").Value

          ' The import adjustment runs only while importing, only for CLASS9 or IMDG, and only
          ' when the IMOInstruction loaded from the row is empty.
          If (Shipment.Importing = True And (Shipment.RegType = RegType.CLASS9 Or Shipment.RegType = RegType.IMDG) And (Len(IMOInstruction) = 0)) Then
            Dim objEnumSets2 As ArraySet
            objEnumSets2 = Nothing
            IMOInstruction = .DefField("IMOInstruction").Value
            ' IMOLTDQTY becomes True whenever the LTDQTY column has non-blank text.
            IMOLTDQTY = (Len(Trim(.DefField("LTDQTY").Value)) > 0)
            ' When converting from DOT air, the first set flag steps down one level. Exc moves to
            ' IMOLTDQTY, NonBulk moves to Exc, and Bulk moves to NonBulk. For example,
            ' ShipNonBulk=True and ShipExc=False becomes ShipExc=True and ShipNonBulk=False, so
            ' the PACKING query below is the one that runs.
            If (Shipment.OldRegType = RegType.DOT And Shipment.ModeID = ShipModeType.AIR) Then
              If ShipExc Then
                IMOLTDQTY = True
                ShipExc = False
              ElseIf ShipNonBulk Then
                ShipExc = True
                ShipNonBulk = False
              ElseIf ShipBulk Then
                ShipNonBulk = True
                ShipBulk = False
              End If
            End If
            ' The first true flag picks the instruction type: Exc uses PACKING, NonBulk uses IBC,
            ' and Bulk uses TANKI. The query runs against objHazCommonDB rather than the database
            ' that supplied the ShipChemical row. If the query fails or finds no rows,
            ' IMOInstruction keeps its loaded value.
            If ShipExc Then
              strSQL = "SELECT Instruction FROM Hazmat_IMO_Packing WHERE HazmatID = " & HazmatID & " AND InstructionType = 'PACKING'" & " ORDER BY Instruction DESC"
              If Sys.objHazCommonDB.OpenArraySet(strSQL, objEnumSets2) = True Then
                If objEnumSets2.IsEmptySet = False Then
                  ' Because of the ORDER BY DESC, the Instruction value read here is the
                  ' highest-sorting match.
                  IMOInstruction = objEnumSets2.DefField("Instruction").Value
                End If
              End If
            ElseIf ShipNonBulk Then
              strSQL = "SELECT Instruction FROM Hazmat_IMO_Packing WHERE HazmatID = " & HazmatID & " AND InstructionType = 'IBC'" & " ORDER BY Instruction DESC"
              If Sys.objHazCommonDB.OpenArraySet(strSQL, objEnumSets2) = True Then
                If objEnumSets2.IsEmptySet = False Then
                  IMOInstruction = objEnumSets2.DefField("Instruction").Value
                End If
              End If
            ElseIf ShipBulk Then
              strSQL = "SELECT Instruction FROM Hazmat_IMO_Packing WHERE HazmatID = " & HazmatID & " AND InstructionType = 'TANKI'" & " ORDER BY Instruction DESC"
              If Sys.objHazCommonDB.OpenArraySet(strSQL, objEnumSets2) = True Then
                If objEnumSets2.IsEmptySet = False Then
                  IMOInstruction = objEnumSets2.DefField("Instruction").Value
                End If
              End If
            End If
          End If

        End With
      End If
    End With

  End Sub

  Public Function RadioActiveLabel() As RadioActiveLabelType

    ' The tests run from the most restrictive label down, and the first match wins. In VB, And
    ' binds tighter than Or, so each later test reads as (Transport range) Or (SRL threshold). For
    ' example, Transport 12 gives YellowIIIExclusive. Transport 0.5 with SRL 60 fails the first
    ' test but passes SRL>50, giving YellowIII. Transport 0 with SRL 0.5 matches nothing, since
    ' 0.5 is not greater than 0.5, and falls through to WhiteI.
    If (Me.Transport > 10.0# Or Me.SRL > 200) Then
      Return RadioActiveLabelType.YellowIIIExclusive
    ElseIf (Me.Transport > 1.0# And Me.Transport <= 10.0# Or Me.SRL > 50) Then
      Return RadioActiveLabelType.YellowIII
    ElseIf (Me.Transport > 0.0# And Me.Transport <= 1.0# Or Me.SRL > 0.5) Then
      Return RadioActiveLabelType.YellowII
    Else
      Return RadioActiveLabelType.WhiteI
    End If

  End Function



#End Region

End Class
