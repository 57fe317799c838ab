Imports System.Windows.Forms
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Extensibility.Rendering
Imports GrapeCity.ActiveReports.Extensibility.Rendering.Components.Paper
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Rendering.Pagination
Imports System.Data.SqlClient
Imports GrapeCity.ActiveReports.Export.Pdf

Partial Public Class LaserMultiModalBrazil
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Each field stays Nothing until a control object is assigned to it, so touching a control
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Private WithEvents Line96 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Because each Line field is declared WithEvents, assigning a different Line object to it
    ''' moves any handlers declared with Handles on that field from the old object to the new one.
    ''' </summary>
    Private WithEvents Line97 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line98 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line100 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' An ActiveReports Line is placed by its X1, Y1, X2 and Y2 coordinates inside its section, so
    ''' moving or lengthening one means changing those endpoints.
    ''' </summary>
    Private WithEvents Line83 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line84 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line86 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line87 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line88 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line89 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' The numeric suffixes on these Line fields set no drawing order and form no group; each field
    ''' refers to its own independent control.
    ''' </summary>
    Private WithEvents Line90 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Fields that differ only by a trailing number, such as txtOverPackID through txtOverPackID5,
    ''' are separate controls. Setting a value or visibility on one leaves the others unchanged.
    ''' </summary>
    Private WithEvents txtOverPackMarkings As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A SectionReportModel.TextBox can get its content from a bound DataField or from code
    ''' assigning Text or Value, and it prints whatever it holds when its section renders.
    ''' </summary>
    Private WithEvents txtShipmentCount2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOverPackType2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtClass2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtQRequired As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtQValue As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSumOfQ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' OutputFormat on a TextBox formats its Value, so a number placed in Value is formatted while
    ''' a string assigned straight to Text prints unchanged.
    ''' </summary>
    Private WithEvents txtOverPackID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPackageQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOverPackID2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOverPackID4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOverPackMarkings4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' These fields are separate variables rather than an array, so code that treats several boxes
    ''' alike must name each one or walk the section's Controls collection.
    ''' </summary>
    Private WithEvents txtUseGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNumOverPacks2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOverPackID5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotalGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRQ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubsidiaryLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtFlashPoint As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipMarine As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtExpected As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRadioTypeDesc As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipmentCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Because Value is typed Object and Text is a String, arithmetic on a box's content needs an
    ''' explicit conversion, which fails if the content is blank or not numeric.
    ''' </summary>
    Private WithEvents txtQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPackageQty2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtIMOShowInnerQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLithiumBatteries As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLithiumCells As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtMaterialInnerQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUnits As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInnerPack As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtExtendedDesc As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRegType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRadioPack As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' TextBox5 has the same type and events as the named boxes; its role can be read only from
    ''' where it is placed and assigned.
    ''' </summary>
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' In an ActiveReports SectionReport, the report header prints once before the first detail and
    ''' the footer once after the last. Controls placed in them do not repeat per row.
    ''' </summary>
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' Because the footer is processed after every detail record, values built up across records
    ''' are final by the time the footer's events run.
    ''' </summary>
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' Label and TextBox are distinct types, so turning one of these Labels into a TextBox means
    ''' changing the declared type as well as any code using Label-only members.
    ''' </summary>
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtIMOShowGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtIMOShowGrossWeight2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOverPackID3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A Picture draws the Image it holds, scaled according to its SizeMode; with no Image assigned
    ''' it leaves its area blank.
    ''' </summary>
    Private WithEvents imgFacsig As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtEmployeeID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These fields are Private, so code outside this class cannot read or set the controls
    ''' directly. Values reach them only through members of this report.
    ''' </summary>
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label14 is declared before Label13; declaration order has no effect on where either prints,
    ''' which follows each control's own location in its section.
    ''' </summary>
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Line38 is the same Line type as the fields at the top; where it draws depends on its own
    ''' endpoints and the section it sits in.
    ''' </summary>
    Private WithEvents Line38 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Renaming any field here requires updating every Handles clause and every reference to it in
    ''' the class, since VB ties them to the field by name.
    ''' </summary>
    Private WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
