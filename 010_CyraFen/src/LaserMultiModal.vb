' Declares the layout of an ActiveReports section report: ruling lines, text boxes, labels and six
' group header/footer pairs, three named for overpack IDs and three for package IDs, lettered A, B
' and C. Every control is a WithEvents field, so a method with a Handles clause can respond to its
' events, such as a group section's Format. Three plain fields hold run state: a clsSystem
' reference and a shipment ID, both public so the creating code can assign them, plus a private
' integer.
Imports CommonSystem
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class LaserMultiModal
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Box3Left, Box3Right and Line23 are each declared twice, once with the suffix Section10 and
    ''' once with Section1, so code must use the exact suffixed name to reach the right copy.
    ''' </summary>
    Friend WithEvents Box3LeftSection10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Box3RightSection10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line23Section10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtOverPackNetWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Header and footer fields share a name stem and a letter, so grpOverPackIDHeaderC pairs with
    ''' grpOverPackIDFooterC; keep both halves of a pair together when renaming.
    ''' </summary>
    Friend WithEvents grpOverPackIDHeaderC As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents Line11Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line2Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line14Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line15Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line16Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line18Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Box3LeftSection1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Box3RightSection1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line23Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents grpOverPackIDFooterC As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents grpOverPackIDHeaderB As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents grpOverPackIDFooterB As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents grpOverPackIDHeaderA As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents grpOverPackIDFooterA As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents grpPackageIDHeaderC As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents grpPackageIDFooterC As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents grpPackageIDHeaderB As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents grpPackageIDFooterB As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents Line57 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line58 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line59 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line60 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line61 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line62 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line63 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Despite its txt prefix this is a Label, not a TextBox, so it has no DataField binding and
    ''' shows only the text assigned to it.
    ''' </summary>
    Friend WithEvents txtPackageGrossWeight As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line48 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line49 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line50 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line51 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line52 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line53 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line54 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Also a Label, so its text is fixed or set in code rather than read from the data source.
    ''' </summary>
    Friend WithEvents Text31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line39 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line40 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line41 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line42 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line43 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line44 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line45 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Field28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line75 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line76 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line77 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line78 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line79 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line80 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line81 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line66 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line67 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line68 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line69 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line70 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line71 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line72 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtNumOverPacks As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents grpPackageIDHeaderA As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents grpPackageIDFooterA As GrapeCity.ActiveReports.SectionReportModel.GroupFooter

    ''' <summary>
    ''' Public and Nothing on a new instance, so any member that uses it depends on the caller
    ''' assigning it first.
    ''' </summary>
    Public Sys As clsSystem
    ''' <summary>
    ''' Defaults to 0 until assigned, so a report run without setting it works with a shipment ID of
    ''' 0.
    ''' </summary>
    Public ShipmentID As Long
    ''' <summary>
    ''' Dim at class level makes this field private to the class; it starts at 0 and only this
    ''' class's members can change it.
    ''' </summary>
    Dim m_intRegType As Integer

End Class
