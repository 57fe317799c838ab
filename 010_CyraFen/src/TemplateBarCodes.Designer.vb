Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TemplateBarCodes
    Inherits SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As ResourceManager = New ResourceManager(GetType(TemplateBarCodes))
        Me.Section5_Section6 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Text4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPackageQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMaterial = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOuterQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRegUnits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalVolume = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTechnicalName2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Section3 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Section4 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Section1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Text2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Section2 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Field13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Section9 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Field14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Barcode1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Section10 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.Text4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPackageQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOuterQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTechnicalName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Section5_Section6
        '
        Me.Section5_Section6.ColumnSpacing = 0!
        Me.Section5_Section6.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text4, Me.Text5, Me.Field15, Me.Field18, Me.Field19, Me.Field20, Me.txtPackageQty, Me.txtMaterial, Me.Field4, Me.txtOuterQty, Me.txtRegUnits, Me.txtTotalVolume, Me.txtTechnicalName2})
        Me.Section5_Section6.Height = 0.423611!
        Me.Section5_Section6.KeepTogether = True
        Me.Section5_Section6.Name = "Section5_Section6"
        '
        'Text4
        '
        Me.Text4.Height = 0.175!
        Me.Text4.HyperLink = Nothing
        Me.Text4.Left = 4.088194!
        Me.Text4.Name = "Text4"
        Me.Text4.Style = "background-color: White; color: Black; font-style: italic; text-align: left"
        Me.Text4.Text = "Class"
        Me.Text4.Top = 0.04027778!
        Me.Text4.Width = 0.3826389!
        '
        'Text5
        '
        Me.Text5.Height = 0.175!
        Me.Text5.HyperLink = Nothing
        Me.Text5.Left = 5.900694!
        Me.Text5.Name = "Text5"
        Me.Text5.Style = "background-color: White; color: Black; font-style: italic; text-align: left"
        Me.Text5.Text = "PG"
        Me.Text5.Top = 0.04027778!
        Me.Text5.Width = 0.2416667!
        '
        'Field15
        '
        Me.Field15.CanGrow = False
        Me.Field15.DataField = "RQ"
        Me.Field15.Height = 0.1652778!
        Me.Field15.Left = 0.05833333!
        Me.Field15.Name = "Field15"
        Me.Field15.Style = "background-color: White; color: Black; text-align: left"
        Me.Field15.Text = "RQ"
        Me.Field15.Top = 0.03888889!
        Me.Field15.Width = 0.2215278!
        '
        'Field18
        '
        Me.Field18.CanGrow = False
        Me.Field18.DataField = "Class"
        Me.Field18.Height = 0.1611111!
        Me.Field18.Left = 4.499306!
        Me.Field18.Name = "Field18"
        Me.Field18.Style = "background-color: White; color: Black; text-align: left"
        Me.Field18.Text = "Class"
        Me.Field18.Top = 0.04027778!
        Me.Field18.Width = 0.7166666!
        '
        'Field19
        '
        Me.Field19.CanGrow = False
        Me.Field19.DataField = "UNNum"
        Me.Field19.Height = 0.1611111!
        Me.Field19.Left = 5.215972!
        Me.Field19.Name = "Field19"
        Me.Field19.Style = "background-color: White; color: Black; text-align: left"
        Me.Field19.Text = "UNNum"
        Me.Field19.Top = 0.04027778!
        Me.Field19.Width = 0.6444445!
        '
        'Field20
        '
        Me.Field20.CanGrow = False
        Me.Field20.DataField = "PkGroup"
        Me.Field20.Height = 0.1611111!
        Me.Field20.Left = 6.1625!
        Me.Field20.Name = "Field20"
        Me.Field20.Style = "background-color: White; color: Black; text-align: left"
        Me.Field20.Text = "PkGroup"
        Me.Field20.Top = 0.04027778!
        Me.Field20.Width = 0.3020833!
        '
        'txtPackageQty
        '
        Me.txtPackageQty.CanGrow = False
        Me.txtPackageQty.Height = 0.1597222!
        Me.txtPackageQty.Left = 6.523611!
        Me.txtPackageQty.Name = "txtPackageQty"
        Me.txtPackageQty.Style = "background-color: White; color: Black; text-align: left"
        Me.txtPackageQty.Text = "PackageQty"
        Me.txtPackageQty.Top = 0.03888889!
        Me.txtPackageQty.Width = 0.9123893!
        '
        'txtMaterial
        '
        Me.txtMaterial.DataField = "Material"
        Me.txtMaterial.Height = 0.175!
        Me.txtMaterial.HyperLink = Nothing
        Me.txtMaterial.Left = 0.3305556!
        Me.txtMaterial.Name = "txtMaterial"
        Me.txtMaterial.Style = "background-color: White; color: Black; text-align: left"
        Me.txtMaterial.Text = "Material"
        Me.txtMaterial.Top = 0.03888889!
        Me.txtMaterial.Width = 3.684722!
        '
        'Field4
        '
        Me.Field4.DataField = "TemplateNotes"
        Me.Field4.Height = 0.1666667!
        Me.Field4.Left = 4.083333!
        Me.Field4.Name = "Field4"
        Me.Field4.Style = "background-color: White; color: Black; font-weight: bold; text-align: left"
        Me.Field4.Text = "TemplateNotes"
        Me.Field4.Top = 0.2152778!
        Me.Field4.Width = 3.319667!
        '
        'txtOuterQty
        '
        Me.txtOuterQty.CanGrow = False
        Me.txtOuterQty.DataField = "OuterQty"
        Me.txtOuterQty.Height = 0.1611111!
        Me.txtOuterQty.Left = 0.04!
        Me.txtOuterQty.Name = "txtOuterQty"
        Me.txtOuterQty.Style = "background-color: White; color: Black; text-align: left"
        Me.txtOuterQty.Text = "OuterQty"
        Me.txtOuterQty.Top = 0.221!
        Me.txtOuterQty.Visible = False
        Me.txtOuterQty.Width = 0.7166666!
        '
        'txtRegUnits
        '
        Me.txtRegUnits.CanGrow = False
        Me.txtRegUnits.DataField = "RegUnits"
        Me.txtRegUnits.Height = 0.1611111!
        Me.txtRegUnits.Left = 0.04!
        Me.txtRegUnits.Name = "txtRegUnits"
        Me.txtRegUnits.Style = "background-color: White; color: Black; text-align: left"
        Me.txtRegUnits.Text = "RegUnits"
        Me.txtRegUnits.Top = 0.221!
        Me.txtRegUnits.Visible = False
        Me.txtRegUnits.Width = 0.7166666!
        '
        'txtTotalVolume
        '
        Me.txtTotalVolume.CanGrow = False
        Me.txtTotalVolume.DataField = "TotalVolume"
        Me.txtTotalVolume.Height = 0.1611111!
        Me.txtTotalVolume.Left = 0.0!
        Me.txtTotalVolume.Name = "txtTotalVolume"
        Me.txtTotalVolume.Style = "background-color: White; color: Black; text-align: left"
        Me.txtTotalVolume.Text = "TotalVolume"
        Me.txtTotalVolume.Top = 0.204!
        Me.txtTotalVolume.Visible = False
        Me.txtTotalVolume.Width = 0.7166666!
        '
        'txtTechnicalName2
        '
        Me.txtTechnicalName2.CanGrow = False
        Me.txtTechnicalName2.DataField = "TechnicalName2"
        Me.txtTechnicalName2.Height = 0.1611111!
        Me.txtTechnicalName2.Left = 0.0!
        Me.txtTechnicalName2.Name = "txtTechnicalName2"
        Me.txtTechnicalName2.Style = "background-color: White; color: Black; text-align: left"
        Me.txtTechnicalName2.Text = "TechnicalName2"
        Me.txtTechnicalName2.Top = 0.204!
        Me.txtTechnicalName2.Visible = False
        Me.txtTechnicalName2.Width = 0.7166666!
        '
        'Section3
        '
        Me.Section3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPrintDate, Me.Text1, Me.Line1})
        Me.Section3.Height = 0.6187499!
        Me.Section3.Name = "Section3"
        '
        'lblPrintDate
        '
        Me.lblPrintDate.CanGrow = False
        Me.lblPrintDate.DataField = "'= [@DateTime]"
        Me.lblPrintDate.Height = 0.1604167!
        Me.lblPrintDate.Left = 0.0!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "background-color: White; color: Black; font-style: italic; text-align: left"
        Me.lblPrintDate.Text = "'= [@DateTime]"
        Me.lblPrintDate.Top = 0.4430556!
        Me.lblPrintDate.Width = 1.318056!
        '
        'Text1
        '
        Me.Text1.Height = 0.2333333!
        Me.Text1.HyperLink = Nothing
        Me.Text1.Left = 0.0!
        Me.Text1.Name = "Text1"
        Me.Text1.Style = "background-color: White; color: Black; font-size: 14pt; font-weight: bold; text" &
    "-align: left"
        Me.Text1.Text = "Template List"
        Me.Text1.Top = 0.1611111!
        Me.Text1.Width = 2.618056!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1208333!
        Me.Line1.Width = 7.491667!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.491667!
        Me.Line1.Y1 = 0.1208333!
        Me.Line1.Y2 = 0.1208333!
        '
        'Section4
        '
        Me.Section4.Height = 0.0!
        Me.Section4.KeepTogether = True
        Me.Section4.Name = "Section4"
        '
        'Section1
        '
        Me.Section1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text2, Me.Text3, Me.Text6, Me.Text7, Me.Line3, Me.Line4, Me.Line5, Me.Line6})
        Me.Section1.Height = 0.3979167!
        Me.Section1.Name = "Section1"
        '
        'Text2
        '
        Me.Text2.Height = 0.1569444!
        Me.Text2.HyperLink = Nothing
        Me.Text2.Left = 0.04027778!
        Me.Text2.Name = "Text2"
        Me.Text2.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text2.Text = "Template Name"
        Me.Text2.Top = 0.1208333!
        Me.Text2.Width = 1.933333!
        '
        'Text3
        '
        Me.Text3.Height = 0.1569444!
        Me.Text3.HyperLink = Nothing
        Me.Text3.Left = 2.054167!
        Me.Text3.Name = "Text3"
        Me.Text3.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text3.Text = "Proper Shipping/Technical Name"
        Me.Text3.Top = 0.1208333!
        Me.Text3.Width = 2.416667!
        '
        'Text6
        '
        Me.Text6.Height = 0.1569444!
        Me.Text6.HyperLink = Nothing
        Me.Text6.Left = 5.215972!
        Me.Text6.Name = "Text6"
        Me.Text6.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text6.Text = "UNNum"
        Me.Text6.Top = 0.1208333!
        Me.Text6.Width = 0.5638889!
        '
        'Text7
        '
        Me.Text7.Height = 0.1569444!
        Me.Text7.HyperLink = Nothing
        Me.Text7.Left = 6.523611!
        Me.Text7.Name = "Text7"
        Me.Text7.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text7.Text = "Qty"
        Me.Text7.Top = 0.1166667!
        Me.Text7.Width = 0.3451389!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.04027778!
        Me.Line3.Width = 7.491667!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 7.491667!
        Me.Line3.Y1 = 0.04027778!
        Me.Line3.Y2 = 0.04027778!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.2819445!
        Me.Line4.Width = 7.491667!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 7.491667!
        Me.Line4.Y1 = 0.2819445!
        Me.Line4.Y2 = 0.2819445!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.3222222!
        Me.Line5.Width = 7.491667!
        Me.Line5.X1 = 0.0!
        Me.Line5.X2 = 7.491667!
        Me.Line5.Y1 = 0.3222222!
        Me.Line5.Y2 = 0.3222222!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.08333334!
        Me.Line6.Width = 7.491667!
        Me.Line6.X1 = 0.0!
        Me.Line6.X2 = 7.491667!
        Me.Line6.Y1 = 0.08333334!
        Me.Line6.Y2 = 0.08333334!
        '
        'Section2
        '
        Me.Section2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field13})
        Me.Section2.Height = 0.4166667!
        Me.Section2.Name = "Section2"
        '
        'Field13
        '
        Me.Field13.CanGrow = False
        Me.Field13.Height = 0.1583333!
        Me.Field13.Left = 6.444445!
        Me.Field13.Name = "Field13"
        Me.Field13.Style = "background-color: White; color: Black; text-align: left"
        Me.Field13.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field13.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field13.Text = "PageNumber"
        Me.Field13.Top = 0.04027778!
        Me.Field13.Width = 0.5784721!
        '
        'Section9
        '
        Me.Section9.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field14, Me.Line7, Me.Barcode1})
        Me.Section9.DataField = "TemplateName"
        Me.Section9.Height = 0.2066667!
        Me.Section9.KeepTogether = True
        Me.Section9.Name = "Section9"
        '
        'Field14
        '
        Me.Field14.CanGrow = False
        Me.Field14.DataField = "TemplateName"
        Me.Field14.Height = 0.1611111!
        Me.Field14.Left = 0.04027778!
        Me.Field14.Name = "Field14"
        Me.Field14.Style = "background-color: White; color: Black; font-weight: bold; text-align: left"
        Me.Field14.Text = "TemplateName"
        Me.Field14.Top = 0.04027778!
        Me.Field14.Width = 1.933333!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.0!
        Me.Line7.LineWeight = 0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.0!
        Me.Line7.Width = 7.491667!
        Me.Line7.X1 = 0.0!
        Me.Line7.X2 = 7.491667!
        Me.Line7.Y1 = 0.0!
        Me.Line7.Y2 = 0.0!
        '
        'Barcode1
        '
        Me.Barcode1.DataField = "TemplateName"
        Me.Barcode1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode1.Height = 0.19!
        Me.Barcode1.Left = 2.054!
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Code39
        Me.Barcode1.Text = "Barcode1"
        Me.Barcode1.Top = 0.011!
        Me.Barcode1.Width = 5.383!
        '
        'Section10
        '
        Me.Section10.Height = 0.0!
        Me.Section10.KeepTogether = True
        Me.Section10.Name = "Section10"
        '
        'TemplateBarCodes
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.464833!
        Me.Sections.Add(Me.Section3)
        Me.Sections.Add(Me.Section1)
        Me.Sections.Add(Me.Section9)
        Me.Sections.Add(Me.Section5_Section6)
        Me.Sections.Add(Me.Section10)
        Me.Sections.Add(Me.Section2)
        Me.Sections.Add(Me.Section4)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-s" &
            "ize: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Text4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPackageQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOuterQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTechnicalName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Section5_Section6 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Text4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Field15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPackageQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtMaterial As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Field4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Section3 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Text1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Section4 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents Section1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Text2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Section2 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Field13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Section9 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Field14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Section10 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents Barcode1 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents txtOuterQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRegUnits As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotalVolume As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTechnicalName2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
