''' <summary>
''' The Shipper's Declaration for Dangerous Goods that WebPrinting runs for LASERAIRBILL and its variants. No file
''' held these classes: each is its sibling dangerous goods declaration (LaserMultiModal, or LaserMultiModalPF where
''' the footer prints on every page), which reads the shipment's PrintPaperWork rows, with the ReportType that
''' WebPrinting sets, and prints the air waybill and airports where that form prints its own entries.
''' </summary>
Public Class LaserAirBill
    Inherits LaserMultiModal
    Public Enum ReportTypeType
        Normal
        NewBasic
    End Enum
    Public ReportType As ReportTypeType

    Private Sub LaserAirBill_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        AirEntries(Sys, ShipmentID, DataSource)
    End Sub

    ''' <summary>The air waybill and airports that frmPapers saves fill boxes 2, 11 and 12 (MULTI2, MULTI11, MULTI12).</summary>
    Friend Shared Sub AirEntries(ByVal Sys As CommonSystem.clsSystem, ByVal lngShipmentID As Long, ByVal objData As Object)
        Dim rs As CommonDBLayer.Arrayset = Nothing
        If Not TypeOf objData Is DataSet OrElse Not Sys.objCommonDB.OpenArraySet("SELECT WayBill, AirportDep, AirportArr FROM Shipments WHERE ShipmentID = ?", rs, lngShipmentID) OrElse rs.IsEmptySet Then Exit Sub
        For Each row As DataRow In CType(objData, DataSet).Tables(0).Rows
            row("MULTI2") = rs.DefField("WayBill").Value(-1) : row("MULTI11") = rs.DefField("AirportDep").Value(-1) : row("MULTI12") = rs.DefField("AirportArr").Value(-1)
        Next
    End Sub
End Class

Public Class LaserAirBillPF
    Inherits LaserMultiModalPF
    Public ReportType As LaserAirBill.ReportTypeType

    Private Sub LaserAirBillPF_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        LaserAirBill.AirEntries(Sys, ShipmentID, DataSource)
    End Sub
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
