''' <summary>
''' Shipments.RegType as the code compares it: 1 is 49 CFR (DOT, domestic, surface), 2 is ICAO/IATA (air),
''' 3 is IMO, 4 is TDG. 007 and 008 use the short names, the reports the e_ names.
''' </summary>
Public Enum RegulationType
    e_DOT49CFR = 1
    e_Domestic = 1
    CFR = 1
    DOT = 1
    Surface = 1
    e_ICAO = 2
    e_IATA = 2
    ICAO = 2
    IATA = 2
    Air = 2
    IMO = 3
    TDG = 4
    AD = 5
End Enum

''' <summary>
''' PrintPaperWork.ModeID of the cargo aircraft modes (305 with IATA, 304 with CFR, as the UPS reports show them).
''' </summary>
Public Enum ModeType
    Air = 305
    AirGround = 304
End Enum

''' <summary>
''' The RegType and ModeNum values that LaserLabel3x5 names; its sibling labels compare the same numbers.
''' </summary>
Public Enum e_RegulationListID
    MDG = 1
    IMO = 2
End Enum

Public Enum e_ModeNum
    Air_Africa = 2
    Ground = 5
    Ground_Africa = 6
    Air = 7
End Enum
