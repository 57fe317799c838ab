' Declares the private fields of the LaserGroundBill section report that hold its sections and
' drawing controls: group headers and footers, a report header and footer, and the lines, text
' boxes and labels placed in them. Nothing here creates or places these objects, so each field
' stays Nothing until other code of the class assigns it, and reading a member through it before
' then throws a NullReferenceException. Every field is declared WithEvents, so methods with
' Handles clauses can bind to its events. Assigning a new object to such a field moves those
' handlers from the old object to the new one.
#Region "Imports statements"

Imports System.Drawing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing

#End Region

Partial Public Class LaserGroundBill
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The Line fields differ only by their identifiers. The SectionN part of a name does not put
    ''' the line into any section object; only adding the control to a section's Controls collection
    ''' does that. Renaming a field that a Handles clause or the setup code refers to breaks the
    ''' build.
    ''' </summary>
    Private WithEvents Line19Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line14Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' A GroupFooter prints after the last record of its group and before the next group starts.
    ''' Controls placed in it are therefore the ones that can show per-group values. Which group it
    ''' closes comes from how the report's sections are arranged, not from this declaration.
    ''' </summary>
    Private WithEvents grpFooterOverPackID As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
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
    ''' A GroupHeader starts a new group each time the value of its DataField changes between
    ''' consecutive records. Records must arrive already sorted by that value, or the same group
    ''' prints more than once. Headers nest in the order they appear in the report's Sections
    ''' collection.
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
    Private WithEvents Field23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPackageWeightlbs2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Private WithEvents grpHeaderOverpackType As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents grpFooterOverPackType As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtOverPackID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' ReportHeader1 prints once at the start of a run and ReportFooter1 once at its end, unlike
    ''' the group sections, which repeat for every group. Controls meant to appear a single time on
    ''' the whole document belong in one of these two sections.
    ''' </summary>
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' A Label prints its fixed Text, while a TextBox can take its value from a bound DataField or
    ''' from code in a section event. Text set on one of these fields therefore depends on which of
    ''' the two control types the field holds.
    ''' </summary>
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtTotalWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNumOverPacksPackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPackageQtyPackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtWeightPackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtWeightTypePackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShippingName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line47 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtModeNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLTDQTY As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShowSpecBox As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRegType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUSEIDLABELLTDQTY As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipmentCount3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblPalletWeight As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPalletWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The order of these declarations has no effect on the printed layout. Where a control prints
    ''' depends on its Location and on the section it is added to, so new controls can be declared
    ''' anywhere in the class.
    ''' </summary>
    Private WithEvents txtGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
