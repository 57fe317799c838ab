' Declares the designer-side half of a partial ActiveReports section report class: the drawing
' lines, labels and text boxes placed on its sections, a group header and footer pair, and three
' fields for report state. Visual Basic merges every Partial declaration of UPSEndOfDay into one
' class at build time, so these controls and fields are shared by any other part of the class.
' Because the controls are declared WithEvents, a method anywhere in the class can handle their
' events with a Handles clause.
Imports CommonSystem.modFieldConversion
Imports CommonSystem.ReportServices
Imports CommonDBLayer.clsConnectionBase
Imports CommonSystem.LanguageServices
Imports CommonSystem.XMLServices
Imports CommonDBLayer
''' <summary>
'''Summary description for UPSEndOfDay.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UPSEndOfDay
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' These Line controls draw only borders and rules and carry no data. Their numbers do not
    ''' follow layout order; for example, Line52 is declared before Line51, so match each name to
    ''' its position in the designer rather than by its sequence.
    ''' </summary>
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
    ''' <summary>
    ''' In ActiveReports a Label shows text that is set on it directly and has no DataField binding.
    ''' A TextBox can be bound to a field, so only the TextBox members below can take values
    ''' straight from the report's data source.
    ''' </summary>
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line53 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line54 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line55 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line58 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line59 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line56 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line57 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Although these two are named with the txt prefix, they are Labels. Their text must therefore
    ''' be assigned in code or in the designer; it cannot come from a DataField.
    ''' </summary>
    Friend WithEvents txtCargoCFR As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCargoIATA As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These totals are TextBoxes, so each can be bound to a field or set up as a summary in the
    ''' designer.
    ''' </summary>
    Friend WithEvents txtTotCargoCFR As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotCargoIATA As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A GroupHeader starts a new group whenever the value of its DataField changes between
    ''' records. Those records need to arrive already sorted on that field, or the same value will
    ''' open several separate groups.
    ''' </summary>
    Friend WithEvents grpHeader_PackageID As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' This footer closes each group that grpHeader_PackageID opens, so the two sections come as a
    ''' pair.
    ''' </summary>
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
    ''' <summary>
    ''' txtQValue is a Label, unlike the txtQ TextBoxes declared after it. Its text is fixed and
    ''' does not come from the data source.
    ''' </summary>
    Friend WithEvents txtQValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtQRegType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtQRequired As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtQOverPackType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtQPackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtOverPackType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShipmentCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNextFedExNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line76 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line77 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line80 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line79 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line78 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' This is another Label despite its txt prefix, while the matching total below it is a
    ''' TextBox.
    ''' </summary>
    Friend WithEvents txtIATANextDay As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotIATANextDay As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' This field is Public and has no initializer. It stays Nothing until the code that creates
    ''' the report assigns it.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem

    ''' <summary>
    ''' A Dim at class level is Private. The field is Nothing until something assigns it a DataSet.
    ''' </summary>
    Dim m_objDataSet As DataSet
    ''' <summary>
    ''' Long is a 64-bit integer, and it starts at 0 when the report object is created.
    ''' </summary>
    Dim m_lngRow As Long
End Class
