' Sets up a section report for three package types. SetPackageType first hides a fixed group of
' labels, arrow images, lines, a shape and a drum text box. It then shows again only the controls
' that match ReportType. The DataInitialize handler adds a list of named fields to the report, so
' other code can read and set those values by name.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Extensibility.Rendering
Imports GrapeCity.ActiveReports.Rendering
Imports CoreLayer = GrapeCity.ActiveReports.Core.Rendering
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' Every control is hidden before the Select Case, so nothing from an earlier type stays
	''' visible. Any ReportType other than Box, Cylinder or Drum leaves the whole group hidden.
	''' </summary>
	Private Sub SetPackageType()
		lblBurstStrength.Visible = False
		lblBurstStrength2.Visible = False
		imgUPArrow1.Visible = False
		imgUpArrow2.Visible = False
		Line18.Visible = False
		Line4Section13Section11.Visible = False
		lineFooterShipmentID1.Visible = False
		Line43.Visible = False
		Line26.Visible = False
		Line31.Visible = False
		Line34.Visible = False
		Line37.Visible = False
		Line17.Visible = False
		Line4.Visible = False
		Line13.Visible = False
		Line14.Visible = False
		Line1.Visible = False
		Line3.Visible = False
		Line2.Visible = False
		Line6.Visible = False
		lblFrom1.Visible = False
		lblFrom2.Visible = False
		lblTo1.Visible = False
		lblTo2.Visible = False
		Shape1.Visible = False
		txtDrumTop.Visible = False

		' visible controls for box type
		Select Case ReportType
			' Box is the only case that shows the burst-strength labels, the up arrows, the line
			' set and lblFrom1 and lblTo1.
			Case ThreeDBox.ReportTypeType.Box
				lblBurstStrength.Visible = True
				lblBurstStrength2.Visible = True
				imgUPArrow1.Visible = True
				imgUpArrow2.Visible = True
				Line18.Visible = True
				Line4Section13Section11.Visible = True
				lineFooterShipmentID1.Visible = True
				Line43.Visible = True
				Line26.Visible = True
				Line31.Visible = True
				Line34.Visible = True
				Line37.Visible = True
				Line17.Visible = True
				Line4.Visible = True
				Line13.Visible = True
				Line14.Visible = True
				Line1.Visible = True
				Line3.Visible = True
				Line2.Visible = True
				Line6.Visible = True
				lblFrom1.Visible = True
				lblTo1.Visible = True

				'visible controls for cylinder type
			Case ThreeDBox.ReportTypeType.Cylinder
				' Cylinder and Drum both use lblFrom2, lblTo2 and Shape1 instead of the Box
				' controls.
				lblFrom2.Visible = True
				lblTo2.Visible = True
				Shape1.Visible = True

				'visible controls for drum type
			Case ThreeDBox.ReportTypeType.Drum
				lblFrom2.Visible = True
				lblTo2.Visible = True
				Shape1.Visible = True
				' txtDrumTop is the only control that Drum shows and Cylinder does not.
				txtDrumTop.Visible = True
		End Select

	End Sub

	''' <summary>
	''' Adds each field by name when the DataInitialize event fires, so these names exist in Fields
	''' before anything assigns values to them.
	''' </summary>
	Private Sub ThreeDBox_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
		Me.Fields.Add("NewCompany")
		Me.Fields.Add("NewCustomer")
		Me.Fields.Add("CustomerInfoVisible")
		Me.Fields.Add("BurstStrengthVisible")
		Me.Fields.Add("BurstStrength2Visible")
		Me.Fields.Add("TotalGrossWeight")
		Me.Fields.Add("TotalGrossWeightVisible")
		Me.Fields.Add("OverPackVisible")
		Me.Fields.Add("NonBulkLabel")
		Me.Fields.Add("NonBulkVisible")
		Me.Fields.Add("Exception")
		Me.Fields.Add("ExceptionVisible")
		Me.Fields.Add("UPSLabelVisible")
		Me.Fields.Add("AirEligibleVisible")
		Me.Fields.Add("RadioActiveLabel")
		Me.Fields.Add("CompanyFullAddress")
		Me.Fields.Add("ExWeight")
		Me.Fields.Add("BoxWeight")
		Me.Fields.Add("LimitsAndConditions")
		Me.Fields.Add("PSName")
		Me.Fields.Add("RadioActive173")
		Me.Fields.Add("NewPSName1")
	End Sub

End Class
