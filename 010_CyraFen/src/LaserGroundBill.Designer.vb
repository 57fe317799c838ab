Imports CommonSystem
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export.Pdf
Imports System

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class LaserGroundBill
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sys As clsSystem
    Public ShipmentID As Long
    Private m_dblQty As Double
End Class
