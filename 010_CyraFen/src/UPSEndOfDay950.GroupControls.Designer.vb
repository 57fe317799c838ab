Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class UPSEndOfDay950
	Inherits GrapeCity.ActiveReports.SectionReport

#Region "ActiveReport Designer generated code"

	Friend WithEvents Line16Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents grpHeader_OverPackID As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Friend WithEvents grpFooter_OverPackID As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Friend WithEvents grpHeader_QValue As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Friend WithEvents grpFooter_QValue As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Friend WithEvents txtOverPackID As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtNumOverPacks As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line28 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line29 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line30 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line31 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line32 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line34 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line35 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line36 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line37 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line38 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line39 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line40 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line41 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line42 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line43 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line44 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line45 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line46 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line47 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line48 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line49 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line50 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line52 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line51 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line53 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line54 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line55 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line58 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line59 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line56 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line57 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents txtCargoCFR As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents txtCargoIATA As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents Field16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents grpHeader_PackageID As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Friend WithEvents grpFooter_PackageID As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Friend WithEvents Line60 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line61 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line62 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line63 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line64 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line65 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line66 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line67 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line68 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line69 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line70 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line71 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line72 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line73 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line74 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line75 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents txtQValue As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents txtQRegType As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtQRequired As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtQOverPackType As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtQPackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtOverPackType As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtShipmentCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region

End Class
