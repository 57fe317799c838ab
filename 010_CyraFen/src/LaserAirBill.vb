''' <summary>
''' The Shipper's Declaration for Dangerous Goods that WebPrinting runs for LASERAIRBILL and its variants. No file
''' held these classes: each is its sibling dangerous goods declaration (LaserMultiModal, or LaserMultiModalPF where
''' the footer prints on every page), which reads the shipment's PrintPaperWork rows, with the ReportType that
''' WebPrinting sets.
''' </summary>
Public Class LaserAirBill
    Inherits LaserMultiModal
    Public Enum ReportTypeType
        Normal
        NewBasic
    End Enum
    Public ReportType As ReportTypeType
End Class

Public Class LaserAirBillPF
    Inherits LaserMultiModalPF
    Public ReportType As LaserAirBill.ReportTypeType
End Class

Public Class LaserAirBillGarlavia
    Inherits LaserAirBill
End Class

Public Class LaserAirBillA4
    Inherits LaserAirBill
End Class

''' <summary>The form with no shipment: WebPrinting sets no ShipmentID, so no rows fill it.</summary>
Public Class BlankLaserAirBill
    Inherits LaserAirBill
End Class

Public Class LaserAirBillFedExAlt
    Inherits LaserAirBill
End Class

Public Class LaserAirBillFedExAltGarlavia
    Inherits LaserAirBill
End Class

Public Class ShippersDecOpen
    Inherits LaserAirBill
End Class

''' <summary>
''' The notification to the captain: the dangerous goods of shipment NOTOCID, listed as the end-of-day report lists them.
''' </summary>
Public Class NOTOC
    Inherits FedExEndOfDay
    Public WriteOnly Property NOTOCID As Long
        Set(value As Long)
            ReportFilter = "PrintPaperWork.ShipmentID = " & value
        End Set
    End Property
End Class

''' <summary>The acceptance check list (CheckLists) of type NON-RADIOACTIVE for the shipment.</summary>
Public Class CheckList06NWA
    Inherits CheckLists
    Public Sub New()
        CheckListType = "NON-RADIOACTIVE"
    End Sub
End Class
