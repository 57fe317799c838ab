' Declares one part of a partial GrapeCity ActiveReports section report class called
' FedExEndOfDay950, holding its layout controls and per-instance state. The Friend WithEvents
' fields are the report's lines, labels, text boxes, picture and package-ID group sections. They
' stay Nothing until InitializeComponent assigns them, so the constructor calls it before any
' control is used. Callers supply the public Sys, ReportFilter and ReportTitle fields, while the
' private DataSet, row index and Long counters are instance state shared by this class's members.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports CommonDBLayer
Imports CommonSystem

''' <summary>
'''  Summary description for FedExEndOfDay950.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FedExEndOfDay950
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' WithEvents lets any method declared with a Handles clause on these controls receive their
	''' events, and assigning a new object to a field rewires those handlers to it.
	''' </summary>
	Friend WithEvents Line46 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line47 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line48 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line49 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line50 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line52 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line51 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line53 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line55 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line59 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line57 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Field16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' As WithEvents fields, the PackageID group header and footer can have their Format or
	''' BeforePrint events handled through Handles clauses on methods of this class.
	''' </summary>
	Friend WithEvents grpHeader_PackageID As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Friend WithEvents grpFooter_PackageID As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Friend WithEvents Line60 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line61 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line62 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line63 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line64 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line65 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line66 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line71 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line73 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line75 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
	''' <summary>
	''' txtQValue is typed as a Label, unlike the other txtQ fields, which are TextBox, so any code
	''' using it must rely on Label members.
	''' </summary>
	Friend WithEvents txtQValue As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents txtQRegType As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtQRequired As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtQOverPackType As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtQPackageID As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtOverPackType As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtShipmentCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
	Friend WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents txtClass As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtSubsidiaryLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtPackGroup As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtQtyAndUnits As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtLabels As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtCustomerCityStateZip As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents txtUserField As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtEmergencyNum As GrapeCity.ActiveReports.SectionReportModel.TextBox

	''' <summary>
	''' Sys has no initializer, so it is Nothing until a caller assigns a clsSystem instance.
	''' </summary>
	Public Sys As clsSystem
	''' <summary>
	''' ReportFilter and ReportTitle start initialised rather than Nothing, so string methods called
	''' on them do not throw even when a caller never sets them.
	''' </summary>
	Public ReportFilter As String = ""
	Public ReportTitle As String = ""
	''' <summary>
	''' m_objDataSet is Nothing until assigned, and m_lngRow starts at 0 as the Long default.
	''' </summary>
	Dim m_objDataSet As DataSet
	Dim m_lngRow As Long
	''' <summary>
	''' Each counter is explicitly 0 for every new report instance, and as instance fields they are
	''' never shared between two reports.
	''' </summary>
	Dim m_lngNumGround As Long = 0
	Dim m_lng3Day As Long = 0
	Dim m_lng2Day As Long = 0
	Dim m_lngNextDay As Long = 0
	Dim m_lngIATA35 As Long = 0
	Dim m_lngIATA12 As Long = 0
	Dim m_lngCargoCFR As Long = 0
	Dim m_lngCargoIATA As Long = 0

	''' <summary>
	''' InitializeComponent runs first so every control field is assigned before any event handler
	''' or caller reads it.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub

#Region "Dispose"
	''' <summary>
	''' The disposing branch is empty, so the only work done here is the base SectionReport's
	''' Dispose.
	''' </summary>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
		End If

		' Sitting outside the If, the base call runs whether disposing is True or False, so the
		' base report always gets to release its own resources.
		MyBase.Dispose(disposing)
	End Sub
#End Region

End Class
