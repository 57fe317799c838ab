' Declares the controls of the LaserGroundBill section report that belong to its page footer, plus
' a group header section and three more lines: Shape boxes, fixed Label captions, TextBox fields
' and ruling Line controls. These fields only hold references and default to Nothing, so the
' objects must be created, placed and added to their section before the report runs, or any access
' raises a null reference. Each field is declared WithEvents, so any method in the partial class
' can handle its events with a Handles clause.
Imports Microsoft.VisualBasic
Imports System.Math
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports CommonDBLayer.clsSharedData
Imports CommonDBLayer.Database

Partial Public Class LaserGroundBill
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' The page footer section is printed at the bottom of every page, so its Format or BeforePrint
	''' events are where per-page values for the controls below can be filled in.
	''' </summary>
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	''' <summary>
	''' The order of these Shape declarations, and of every control below, has no effect on layout
	''' or drawing, which depend only on each control's own location and size settings.
	''' </summary>
	Private WithEvents Box7 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private WithEvents Box6 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private WithEvents Box5 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private WithEvents Box2 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private WithEvents Box4 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private WithEvents Box1 As GrapeCity.ActiveReports.SectionReportModel.Shape
	Private WithEvents Box3 As GrapeCity.ActiveReports.SectionReportModel.Shape
	''' <summary>
	''' Label controls have no DataField property, so each one shows only the Text set on it at
	''' design time or from code.
	''' </summary>
	Private WithEvents Text31 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text34 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text30 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text35 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text32 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text38 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text40 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text41 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text37 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text42 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text44 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text45 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text46 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text47 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text39 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text48 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text49 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text51 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text53 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text54 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text55 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text56 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text43 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text57 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text58 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text59 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Text60 As GrapeCity.ActiveReports.SectionReportModel.Label
	''' <summary>
	''' TextBox controls, unlike the surrounding labels, can bind to a data field and apply an
	''' OutputFormat to the value they show.
	''' </summary>
	Private WithEvents Field24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Text61 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Field26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Field28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' These three members are Labels despite the txt prefix, so code can change what they show
	''' only by assigning Text; switching one to TextBox also means changing the code that creates
	''' it.
	''' </summary>
	Private WithEvents txtFullName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents txtTenderedYes As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents txtTenderedNo As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Field31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Field32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' txtCOD is a Label caption while txtCODAmt is a TextBox, so only the amount can be bound to
	''' data or formatted.
	''' </summary>
	Private WithEvents txtCOD As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents txtCODAmt As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtPrepaid As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents txtCollect As GrapeCity.ActiveReports.SectionReportModel.Label
	''' <summary>
	''' Charge values shown here are TextBoxes; a value assigned from code is shown as given unless
	''' an OutputFormat is set on the control.
	''' </summary>
	Private WithEvents txtCODFee As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtTotalCharges As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtFREIGHTCOLLECT As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Field36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Field37 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Field38 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Field39 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' Line controls draw the footer's ruled dividers; their positions must match the Shape boxes
	''' above for the grid to line up.
	''' </summary>
	Private WithEvents Line14Section6 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line27Section6 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line28 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line29 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line30 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line31 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line32 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line34 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line35 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line36 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line37 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line38 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line41 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line39 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line42 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line40 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line43 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line44 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line45 As GrapeCity.ActiveReports.SectionReportModel.Line
	''' <summary>
	''' In the ActiveReports section model a GroupHeader starts a new group whenever the value of
	''' its DataField changes from one record to the next.
	''' </summary>
	Private WithEvents grpHeaderOverPackID As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	''' <summary>
	''' These three Line controls, like the others, are drawn only within whichever section they are
	''' added to.
	''' </summary>
	Private WithEvents Line13Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line17Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line18Section11 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
