Imports CommonSystem
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports CommonDBLayer

Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

    Friend WithEvents boxORMD1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents lblORMD1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblAir1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblResponsible1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtEmployeeName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCompanyPhone1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRadioActive173 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUNNum2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtA144 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHazmatID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPSName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents grpFooterChemicalID_A As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents grpHeaderChemicalID_B As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents txtSHIP17321 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRegType3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAirCargo1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShipNonBulk1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtSHIP173131 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShipExc1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBulkShip1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtIMOInstruction As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtExceptions1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lbl17325 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtNonBulk1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLimitsAndConditions As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUNNum3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line34 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line35 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line36 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtPSName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShipmentCount4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEXPECTED4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents grpFooterChemicalID_B As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents grpHeaderChemicalID_C As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents ModeNum1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Class1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtInhaleHazard As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHazardZone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRADIOLABELTYPE As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents EXPECTED2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ShipmentCount2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents boxExplosiveID As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents lblTransportIndex As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents imgTransport As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents boxORMD As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents txtExplosive As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRegType1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUNNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblORMD As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblResponsible As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtEmployeeName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCompanyPhone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLTDQTY1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBoxWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblAir As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtExplosiveID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblContents As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCheckRadioQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRadioNuclide As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblActivity As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTransport As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line31 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line32 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents imgBlankDiamond1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents txtUNNum4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtA1442 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHazmatID2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents grpFooterChemicalID_C As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents grpHeaderChemicalID_D As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
