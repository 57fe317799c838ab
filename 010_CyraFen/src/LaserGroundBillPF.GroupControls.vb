' Declares the fields of the LaserGroundBillPF section report that refer to its sections and drawn
' controls: the report header and footer, group headers and footers, and the lines, text boxes and
' labels. Every field is declared WithEvents, so any method of the class with a Handles clause on
' one of these names runs when that object raises an event. The fields stay Nothing until
' something assigns them, so any code that reads a control or sets its properties must run after
' assignment or it will throw a NullReferenceException. Because the class is Partial, any other
' declaration of it must name the same base type, SectionReport.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports System.Drawing.Printing

Partial Public Class LaserGroundBillPF
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Group Header Declarations"

    ''' <summary>
    ''' These Line fields differ only by the suffix in their names; a Handles clause or assignment
    ''' must use the exact name, so renaming one means updating every reference to it.
    ''' </summary>
    Private WithEvents Line18Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line14Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Each group section field is a separate object from the controls. WithEvents on a section
    ''' lets handlers respond to its section events, such as Format or BeforePrint, which
    ''' ActiveReports raises for each instance of the section it prints.
    ''' </summary>
    Private WithEvents grpFooterOverPackID As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' The text boxes txtNumOverPacks2 and txtNumOverPacks, declared further down, are separate
    ''' fields; setting one does not affect the control held by the other.
    ''' </summary>
    Private WithEvents txtNumOverPacks2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line13Section12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line17Section12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line18Section12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19Section12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20Section12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21Section12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27Section12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23Section12 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' grpHeaderPackageID and grpFooterPackageID, declared further down, are distinct objects, so
    ''' formatting set on one does not carry over to the other.
    ''' </summary>
    Private WithEvents grpHeaderPackageID As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Line13Section8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line17Section8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line18Section8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19Section8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20Section8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21Section8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line14Section8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27Section8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23Section8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents grpFooterPackageID As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' Field23 is used under this name as it stands; a handler or assignment must use the exact
    ''' name.
    ''' </summary>
    Private WithEvents Field23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPackageWeightlbs2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Names ending in Section9Section7 are ordinary identifiers like the others; the doubled
    ''' suffix is part of the name and must be matched exactly.
    ''' </summary>
    Private WithEvents Line13Section9Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line17Section9Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line18Section9Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19Section9Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20Section9Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21Section9Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27Section9Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23Section9Section7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtNumOverPacks As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtWeightType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipmentCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUNNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAddBasic As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipMarine As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtClassDOT As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtFlashPoint As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipmentCount2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The overpack type header and footer are held in separate fields, like the other group
    ''' section pairs declared here.
    ''' </summary>
    Private WithEvents grpHeaderOverpackType As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents grpFooterOverPackType As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtOverPackID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' In the ActiveReports section model, a ReportHeader prints once at the start of the report
    ''' and a ReportFooter prints once at the end, so controls placed in them appear only once.
    ''' </summary>
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtTotalWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNumOverPacksPackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPackageQtyPackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtWeightPackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtWeightTypePackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A TextBox, unlike a Label, can be bound through its DataField property to a field of the
    ''' data source, or given its Text in code at run time.
    ''' </summary>
    Private WithEvents txtShippingName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line47 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtModeNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLTDQTY As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShowSpecBox As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRegType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUSEIDLABELLTDQTY As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipmentCount3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' lblPalletWeight is a Label, which shows fixed caption text, while txtPalletWeight is a
    ''' TextBox that can hold a bound or computed value.
    ''' </summary>
    Private WithEvents lblPalletWeight As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPalletWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region

End Class
