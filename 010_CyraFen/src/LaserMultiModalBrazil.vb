<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class LaserMultiModalBrazil
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Declaring a field WithEvents makes Visual Basic wrap it in a property. Assigning a section
    ''' here removes every Handles-clause handler in this class from the previous instance and
    ''' attaches it to the new one. A handler therefore never runs while the field is Nothing, and
    ''' replacing the object moves its event wiring with it.
    ''' </summary>
    Friend WithEvents grpOverPackIDHeaderC As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' SectionReportModel.Line draws one straight segment between its X1,Y1 and X2,Y2 coordinates.
    ''' Because the field is Friend, code anywhere in the same assembly can move, resize or hide it
    ''' at run time, not only this class.
    ''' </summary>
    Friend WithEvents Line11Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line2Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line14Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line15Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line16Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line18Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Box3LeftSection1 and Box3RightSection1 are typed as Line, not as a box shape. Each draws a
    ''' single segment, so a rectangle needs these two plus separate top and bottom lines.
    ''' </summary>
    Friend WithEvents Box3LeftSection1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Box3RightSection1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line23Section1 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Line13 lacks the Section1 suffix its neighbours carry. The name says nothing about which
    ''' section holds it; that depends only on which section's Controls collection it is added to.
    ''' </summary>
    Friend WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' A SectionReportModel.TextBox can take its value from a data field or from code at render
    ''' time. A Label, by contrast, shows only the Text set on it.
    ''' </summary>
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtPageCount is a TextBox rather than a Label, so it can receive a value computed while the
    ''' report renders instead of fixed text.
    ''' </summary>
    Friend WithEvents txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Each id name has three GroupHeader fields with suffixes A, B and C. A GroupHeader starts a
    ''' new group each time the value in its DataField changes. How the headers nest follows the
    ''' order they are added to the report's Sections, not the order they are declared here.
    ''' </summary>
    Friend WithEvents grpOverPackIDHeaderB As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents grpOverPackIDHeaderA As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' The package-id headers repeat the A, B, C pattern of the over-pack headers. Inside the
    ''' report, two sections grouping on the same field break together, so each header repeats
    ''' whenever that value changes.
    ''' </summary>
    Friend WithEvents grpPackageIDHeaderC As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents grpPackageIDHeaderB As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents Line57 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line58 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line59 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line60 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line61 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line62 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line63 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line48 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line49 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line50 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line51 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line52 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line53 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line54 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Text31 is declared as a Label despite its prefix. It has no data field, so its text stays
    ''' fixed unless code assigns Text.
    ''' </summary>
    Friend WithEvents Text31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line39 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line40 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line41 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line42 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line43 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line44 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line45 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Field28 is a TextBox despite a name that differs from TextBox1 and TextBox4. Like them, it
    ''' can bind to a data field or be filled by code.
    ''' </summary>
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
    ''' <summary>
    ''' grpPackageIDHeaderA is declared apart from its B and C siblings. Because declaration order
    ''' does not place sections, this position has no effect on where it prints.
    ''' </summary>
    Friend WithEvents grpPackageIDHeaderA As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line92 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line94 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line95 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Label18 through Label54 form one continuous run, listed with 20 and 21 swapped. Labels carry
    ''' no data binding, so any of these that must change per record needs its Text set from code,
    ''' for example in a section's Format handler.
    ''' </summary>
    Friend WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label42 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label43 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label44 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label45 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label46 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label47 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label48 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label49 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label50 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label51 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label52 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Line46 sits among the labels but is still a Line. Like the other Line fields, it is Nothing
    ''' until assigned, and reading its coordinates before then throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents Line46 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Label53 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label54 closes the control fields. Every control field declared here is Friend WithEvents,
    ''' so each can be reached from the whole assembly and can source Handles clauses.
    ''' </summary>
    Friend WithEvents Label54 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' This is a public field that stays Nothing until a caller assigns it. Any report code that
    ''' dereferences it before assignment throws a NullReferenceException.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' This is a plain public Long field, not a property. It reads 0 until assigned, and nothing
    ''' validates or observes an assignment.
    ''' </summary>
    Public ShipmentID As Long

    ''' <summary>
    ''' Dim at class level makes this field Private. It reads 0 until something in the class assigns
    ''' it.
    ''' </summary>
    Dim m_intRegType As Integer
End Class
