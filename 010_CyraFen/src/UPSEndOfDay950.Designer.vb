Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class UPSEndOfDay950
    Inherits GrapeCity.ActiveReports.SectionReport

    Friend WithEvents Section7 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents txtGround As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txt3Day As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txt2Day As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtNextDay As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line2Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line6Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line7Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line9Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line10Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line11Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line12Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line13Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtShippingName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabels As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents Text28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotPackages As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line2Section4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line6Section4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line7Section4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line9Section4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line10Section4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line11Section4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line12Section4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line13Section4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3Section4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents Box1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents Text2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtShipperName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Text22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtEmployeeName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Text24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Text21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Field13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtPageNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtMaxPages As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents grpHeader_ShipmentID As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents Line2Section9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line6Section9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line7Section9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line9Section9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line10Section9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line11Section9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line12Section9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line13Section9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3Section9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents grpFooter_ShipmentID As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line14Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line15Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtIATA35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtIATA12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtPackingInstructions As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
