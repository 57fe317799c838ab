' Loads a report into the form and then previews it, prints it or returns it as a Base64-encoded
' PDF. Callers set the public fields first, because LoadReport passes them to
' WebPrinting.LoadReportInternal together with m_objReport. PrintReport and Base64Report read
' m_objReport.Document, so they need a report to be loaded first. The Load handler calls
' LoadReport itself, and its Print button is enabled only when a report is present.
Imports CommonSystem
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf.Section

Public Class frmReports
	Inherits Form
	Public Sys As clsSystem
	Private M_strNameLocation As String
	Public M_strReportName As String
	Public M_strReportTitle As String
	Public M_strReportDescription As String
	Public M_strReportLayout As String
	Public M_strReportFilter As String
	Public M_strReportSort As String
	Public M_blnShowGroupingTree As Boolean
	Public M_blnIncludeSubReport As Boolean
	Public M_strParameter0Name As String
	Public M_strParameter0Value As String

	' For printing a report...
	Public AskForCopies As Boolean
	Public PrinterName As String
	''' <summary>
	''' Starts at 1. LoadReport passes this value on, and PrintReport applies it to the printer
	''' settings.
	''' </summary>
	Private m_lngCopies As Long = 1
	Public Property Copies As Long
		Get
			Return m_lngCopies
		End Get
		Set(value As Long)
			m_lngCopies = value
		End Set
	End Property
	Public Silent As Boolean
	Public ReportPrinted As Boolean


	Public ShipmentID As Long
	Public PackageID As Long
	Public ChemicalID As Long
	Public OverPackID As Long
	Public NOTOCID As Long
	Public CheckListType As String

	''' <summary>
	''' Declared as Object, so the calls to .Document are late-bound and fail at run time while this
	''' is Nothing.
	''' </summary>
	Private m_objReport As Object

	Public Sub LoadReport()
		WebPrinting.LoadReportInternal(Sys, m_objReport, _
						M_strReportName, _
						M_strReportFilter, _
						M_strReportTitle, _
						PrinterName, _
						m_lngCopies, _
						ShipmentID, _
						PackageID, _
						ChemicalID, _
						OverPackID, _
						NOTOCID, _
						CheckListType)
	End Sub

	Public Sub PrintReport()
		Dim objViewer As New GrapeCity.ActiveReports.Viewer.Win.Viewer
		objViewer.Document = m_objReport.Document
		objViewer.Document.Printer.PrinterSettings.Copies = m_lngCopies
		GrapeCity.ActiveReports.PrintExtension.Print(objViewer.Document, False, False)
		ReportPrinted = True
	End Sub
	Public Function Base64Report() As String
		Dim exportToPDF As PdfExport = New PdfExport()
		Dim outputFileName As New System.IO.MemoryStream()
		' The PDF is written to a memory stream, not to a file.
		exportToPDF.Export(m_objReport.Document, outputFileName)
		Dim bytes As Byte() = outputFileName.ToArray()
		Dim Report64str As String = Convert.ToBase64String(bytes)

		' Set even though nothing is printed, so callers treat an export as a completed output.
		ReportPrinted = True

		Return Report64str
	End Function

	' ShowDialog previews the report; its Print button prints it and closes the form.
	Private Sub frmReports_Load(sender As Object, e As EventArgs) Handles Me.Load
		Dim objViewer As New GrapeCity.ActiveReports.Viewer.Win.Viewer With {.Dock = DockStyle.Fill}
		Dim cmdPrint As New Button With {.Text = "&Print", .Dock = DockStyle.Bottom}
		Text = M_strReportTitle
		LoadReport()
		If m_objReport IsNot Nothing Then objViewer.Document = m_objReport.Document
		AddHandler cmdPrint.Click, Sub()
									 PrintReport()
									 Close()
								 End Sub
		cmdPrint.Enabled = m_objReport IsNot Nothing
		Controls.Add(objViewer)
		Controls.Add(cmdPrint)
	End Sub

End Class
