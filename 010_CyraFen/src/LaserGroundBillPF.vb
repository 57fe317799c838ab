' Partial ActiveReports section report class that holds a clsSystem reference, a shipment ID and a
' quantity.
Imports CommonSystem

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class LaserGroundBillPF
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sys As clsSystem
    Public ShipmentID As Long
    Dim m_dblQty As Double
End Class
