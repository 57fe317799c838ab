Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class LaserGroundBill
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents txtPackageQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtHM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtQtyAndUnits As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalRate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalCharges As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPackageWeightlbs As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line13Section5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line17Section5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line18Section5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19Section5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20Section5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21Section5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27Section5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23Section5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Text1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Text3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Field3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Text4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtOrderNum As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtReferenceNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Text10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Text7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Field16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Text20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Field29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNewCompanyName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNewCompanyAdd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNewCompanyCityStateZip As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTOCityStateZip As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
