' Defines an ActiveReports section report whose constructor builds the layout through
' InitializeComponent. It also holds public filter and title strings, a system object, a dataset,
' a row position and a set of Long counters that each start at zero.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports CommonDBLayer

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FedExEndOfDay
    Inherits SectionReport

    Friend WithEvents Field16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Sys As CommonSystem.clsSystem
    Public ReportFilter As String = ""
    Public ReportTitle As String = ""
    Dim m_objDataSet As DataSet
    Dim m_lngRow As Long
    ''' <summary>
    ''' These counters are set to zero as each instance is created, so a fresh report instance
    ''' begins from empty counts.
    ''' </summary>
    Dim m_lngNumGround As Long = 0
    Dim m_lng3Day As Long = 0
    Dim m_lng2Day As Long = 0
    Dim m_lngNextDay As Long = 0
    Dim m_lngIATA35 As Long = 0
    Dim m_lngIATA12 As Long = 0
    Dim m_lngCargoCFR As Long = 0
    Dim m_lngCargoIATA As Long = 0

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Active Reports Designer generated code"
	
	''' <summary>
	''' Disposal goes entirely to the base report, because the disposing branch releases nothing of
	''' its own.
	''' </summary>
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
		End If
		MyBase.Dispose(disposing)
	End Sub
#End Region
End Class 
