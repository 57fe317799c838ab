''' <summary>The regulation (Shipments.RegType) a shipping screen works under.</summary>
Public Class clsShipper
    Public Enum eRegType
        IATA_Shipper = 1
        IATA_Consolidator = 2
    End Enum
End Class

''' <summary>Shipments.RegType values.</summary>
Public Enum eDOTRegulationType
    Domestic = 1
    International = 2
    IMO = 3
    TDG = 4
End Enum

''' <summary>Regulation types for biological terms, which no shipment here carries (RegType 1 to 4).</summary>
Public Enum EBioTermType
    erBiologicalReg = 5
    erControlledSub = 6
    erSelectAgentReg = 7
End Enum
