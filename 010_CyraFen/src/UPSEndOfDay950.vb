' Declares the controls and state of a GrapeCity ActiveReports section report, a class that
' inherits SectionReport and is marked as designer-generated. Its fields are text boxes, labels
' and lines, plus a public CommonSystem.clsSystem reference, a private DataSet and a Long counter.
' Each control field is declared WithEvents, so methods of this class can attach to that control's
' events through Handles clauses. Every field begins as Nothing, or zero for the Long, until it is
' assigned.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class UPSEndOfDay950
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' In ActiveReports a TextBox can be bound to a data field or given a value at run time, and a
    ''' Label shows text. The field name alone does not tell which type a control is, so check each
    ''' declaration.
    ''' </summary>
    Friend WithEvents txtNextFedExNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtEmergencyNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Text3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text15 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The Line fields only draw rules on the page and hold no text or data. Each is still declared
    ''' WithEvents like the other controls.
    ''' </summary>
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line76 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' txtIATANextDay is declared as a Label despite its txt prefix. It therefore has no DataField
    ''' binding as the TextBox fields do, and any text it shows must be set through its Text
    ''' property.
    ''' </summary>
    Friend WithEvents txtIATANextDay As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line77 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Text25 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These TextBox fields are declared alongside the Label fields that come between them. How
    ''' each TextBox pairs with a label depends on the report layout, not on the order of the
    ''' declarations.
    ''' </summary>
    Friend WithEvents txtTotGround As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Text23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotNextDay As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTot3Day As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTot2Day As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotIATA12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotIATA35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotCargoCFR As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotCargoIATA As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotIATANextDay As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line78 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line79 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line80 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Because Sys is Public, code outside the report can assign its CommonSystem.clsSystem
    ''' instance. It stays Nothing until that assignment happens, so reading it earlier finds no
    ''' object.
    ''' </summary>
    Public Sys                                          As CommonSystem.clsSystem
    ''' <summary>
    ''' m_objDataSet is Private, so only code in this class can assign it. It is Nothing until that
    ''' happens.
    ''' </summary>
    Private m_objDataSet                                As DataSet
    ''' <summary>
    ''' m_lngRow is a 64-bit Long that starts at zero.
    ''' </summary>
    Private m_lngRow                                    As Long
End Class
