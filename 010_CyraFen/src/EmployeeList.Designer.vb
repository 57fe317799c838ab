<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EmployeeList
	Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EmployeeList))
        Me.Section5 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtActive = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDept = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLocal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Section3 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Text1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Section4 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Section1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblDept = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblActive = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblAirport = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Section2 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Field13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAirport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Section5
        '
        Me.Section5.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field1, Me.Field2, Me.Field4, Me.Field5, Me.Field6, Me.Field7, Me.Field8, Me.Field9, Me.txtActive, Me.txtDept, Me.txtLocal})
        Me.Section5.Height = 0.1611111!
        Me.Section5.KeepTogether = True
        Me.Section5.Name = "Section5"
        '
        'Field1
        '
        Me.Field1.DataField = "SOCIALSECURITYNUMBER"
        Me.Field1.Height = 0.1611111!
        Me.Field1.Left = 0.776!
        Me.Field1.Name = "Field1"
        Me.Field1.Style = "background-color: White; color: Black; font-size: 9pt; text-align: left"
        Me.Field1.Text = "SOCIALSECURITYNUMBER"
        Me.Field1.Top = 2.980232E-08!
        Me.Field1.Width = 1.205!
        '
        'Field2
        '
        Me.Field2.DataField = "FULLNAME"
        Me.Field2.Height = 0.1611111!
        Me.Field2.Left = 2.028667!
        Me.Field2.Name = "Field2"
        Me.Field2.Style = "background-color: White; color: Black; font-size: 9pt; text-align: left"
        Me.Field2.Text = "FULLNAME"
        Me.Field2.Top = 2.980232E-08!
        Me.Field2.Width = 1.709!
        '
        'Field4
        '
        Me.Field4.DataField = "DATECERTIFIED"
        Me.Field4.Height = 0.1583333!
        Me.Field4.Left = 3.796667!
        Me.Field4.Name = "Field4"
        Me.Field4.OutputFormat = resources.GetString("Field4.OutputFormat")
        Me.Field4.Style = "background-color: White; color: Black; font-size: 9pt; text-align: left"
        Me.Field4.Text = "DATECERTIFIED"
        Me.Field4.Top = 0.0!
        Me.Field4.Width = 0.8333333!
        '
        'Field5
        '
        Me.Field5.DataField = "EXPIRATION"
        Me.Field5.Height = 0.1583333!
        Me.Field5.Left = 4.71333!
        Me.Field5.Name = "Field5"
        Me.Field5.OutputFormat = resources.GetString("Field5.OutputFormat")
        Me.Field5.Style = "background-color: White; color: Black; font-size: 9pt; text-align: left"
        Me.Field5.Text = "EXPIRATION"
        Me.Field5.Top = 0.0!
        Me.Field5.Width = 0.8333333!
        '
        'Field6
        '
        Me.Field6.DataField = "DATECERTIFIEDIATA"
        Me.Field6.Height = 0.1597222!
        Me.Field6.Left = 5.628667!
        Me.Field6.Name = "Field6"
        Me.Field6.OutputFormat = resources.GetString("Field6.OutputFormat")
        Me.Field6.Style = "background-color: White; color: Black; font-size: 9pt; text-align: left"
        Me.Field6.Text = "DATECERTIFIEDIATA"
        Me.Field6.Top = 2.980232E-08!
        Me.Field6.Width = 0.75!
        '
        'Field7
        '
        Me.Field7.DataField = "EXPIRATIONIATA"
        Me.Field7.Height = 0.1597222!
        Me.Field7.Left = 6.434!
        Me.Field7.Name = "Field7"
        Me.Field7.OutputFormat = resources.GetString("Field7.OutputFormat")
        Me.Field7.Style = "background-color: White; color: Black; font-size: 9pt; text-align: left"
        Me.Field7.Text = "EXPIRATIONIATA"
        Me.Field7.Top = 0.0!
        Me.Field7.Width = 0.75!
        '
        'Field8
        '
        Me.Field8.DataField = "DATECERTIFIEDIMO"
        Me.Field8.Height = 0.1597222!
        Me.Field8.Left = 7.297667!
        Me.Field8.Name = "Field8"
        Me.Field8.OutputFormat = resources.GetString("Field8.OutputFormat")
        Me.Field8.Style = "background-color: White; color: Black; font-size: 9pt; text-align: left"
        Me.Field8.Text = "DATECERTIFIEDIMO"
        Me.Field8.Top = 2.980232E-08!
        Me.Field8.Width = 0.75!
        '
        'Field9
        '
        Me.Field9.DataField = "EXPIRATIONIMO"
        Me.Field9.Height = 0.1597222!
        Me.Field9.Left = 8.111666!
        Me.Field9.Name = "Field9"
        Me.Field9.OutputFormat = resources.GetString("Field9.OutputFormat")
        Me.Field9.Style = "background-color: White; color: Black; font-size: 9pt; text-align: left"
        Me.Field9.Text = "EXPIRATIONIMO"
        Me.Field9.Top = 2.980232E-08!
        Me.Field9.Width = 0.75!
        '
        'txtActive
        '
        Me.txtActive.DataField = "NOTACTIVE"
        Me.txtActive.Height = 0.1597222!
        Me.txtActive.Left = 8.825999!
        Me.txtActive.Name = "txtActive"
        Me.txtActive.Style = "background-color: White; color: Black; font-size: 9pt; text-align: center"
        Me.txtActive.Text = "Y"
        Me.txtActive.Top = 2.980232E-08!
        Me.txtActive.Width = 0.459!
        '
        'txtDept
        '
        Me.txtDept.DataField = "DEPARTMENT"
        Me.txtDept.Height = 0.1597222!
        Me.txtDept.Left = 9.268!
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Style = "background-color: White; color: Black; font-size: 9pt; text-align: center"
        Me.txtDept.Text = "Dept"
        Me.txtDept.Top = 0.0!
        Me.txtDept.Width = 0.755!
        '
        'txtLocal
        '
        Me.txtLocal.DataField = "Location"
        Me.txtLocal.Height = 0.1611111!
        Me.txtLocal.Left = 0.033!
        Me.txtLocal.Name = "txtLocal"
        Me.txtLocal.Style = "background-color: White; color: Black; font-size: 9pt; text-align: left"
        Me.txtLocal.Text = "LOCATION"
        Me.txtLocal.Top = 0.0!
        Me.txtLocal.Width = 0.7090001!
        '
        'Section3
        '
        Me.Section3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text1, Me.lblPrintDate, Me.Line1})
        Me.Section3.Height = 0.6333333!
        Me.Section3.Name = "Section3"
        '
        'Text1
        '
        Me.Text1.Height = 0.2333333!
        Me.Text1.HyperLink = Nothing
        Me.Text1.Left = 0.0!
        Me.Text1.Name = "Text1"
        Me.Text1.Style = "background-color: White; color: Black; font-size: 14pt; font-weight: bold; text" &
    "-align: left"
        Me.Text1.Text = "Employees"
        Me.Text1.Top = 0.1611111!
        Me.Text1.Width = 2.618056!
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
        Me.lblPrintDate.Width = 2.054167!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1333333!
        Me.Line1.Width = 10.022!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 10.022!
        Me.Line1.Y1 = 0.1333333!
        Me.Line1.Y2 = 0.1333333!
        '
        'Section4
        '
        Me.Section4.Height = 0.0!
        Me.Section4.KeepTogether = True
        Me.Section4.Name = "Section4"
        '
        'Section1
        '
        Me.Section1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDept, Me.lblActive, Me.Text2, Me.Text3, Me.Text4, Me.Text5, Me.Text6, Me.Text7, Me.Text8, Me.Text9, Me.Text10, Me.Text11, Me.Text12, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.lblAirport})
        Me.Section1.Height = 0.5569444!
        Me.Section1.Name = "Section1"
        '
        'lblDept
        '
        Me.lblDept.Height = 0.3489444!
        Me.lblDept.HyperLink = Nothing
        Me.lblDept.Left = 9.268001!
        Me.lblDept.Name = "lblDept"
        Me.lblDept.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: center"
        Me.lblDept.Text = "Default Department"
        Me.lblDept.Top = 0.131!
        Me.lblDept.Width = 0.7550001!
        '
        'lblActive
        '
        Me.lblActive.Height = 0.1569444!
        Me.lblActive.HyperLink = Nothing
        Me.lblActive.Left = 8.826!
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: center"
        Me.lblActive.Text = "Active"
        Me.lblActive.Top = 0.299!
        Me.lblActive.Width = 0.4589998!
        '
        'Text2
        '
        Me.Text2.Height = 0.1569444!
        Me.Text2.HyperLink = Nothing
        Me.Text2.Left = 0.776!
        Me.Text2.Name = "Text2"
        Me.Text2.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: left"
        Me.Text2.Text = "Employee Number"
        Me.Text2.Top = 0.299!
        Me.Text2.Width = 1.205!
        '
        'Text3
        '
        Me.Text3.Height = 0.1569444!
        Me.Text3.HyperLink = Nothing
        Me.Text3.Left = 2.029!
        Me.Text3.Name = "Text3"
        Me.Text3.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: left"
        Me.Text3.Text = "FullName"
        Me.Text3.Top = 0.299!
        Me.Text3.Width = 1.709!
        '
        'Text4
        '
        Me.Text4.Height = 0.1569444!
        Me.Text4.HyperLink = Nothing
        Me.Text4.Left = 3.797!
        Me.Text4.Name = "Text4"
        Me.Text4.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: left"
        Me.Text4.Text = "Certified"
        Me.Text4.Top = 0.299!
        Me.Text4.Width = 0.8333333!
        '
        'Text5
        '
        Me.Text5.Height = 0.1569444!
        Me.Text5.HyperLink = Nothing
        Me.Text5.Left = 4.713663!
        Me.Text5.Name = "Text5"
        Me.Text5.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: left"
        Me.Text5.Text = "Expiration"
        Me.Text5.Top = 0.299!
        Me.Text5.Width = 0.8333333!
        '
        'Text6
        '
        Me.Text6.Height = 0.1569444!
        Me.Text6.HyperLink = Nothing
        Me.Text6.Left = 5.629!
        Me.Text6.Name = "Text6"
        Me.Text6.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: left"
        Me.Text6.Text = "Certified"
        Me.Text6.Top = 0.299!
        Me.Text6.Width = 0.75!
        '
        'Text7
        '
        Me.Text7.Height = 0.1569444!
        Me.Text7.HyperLink = Nothing
        Me.Text7.Left = 6.434!
        Me.Text7.Name = "Text7"
        Me.Text7.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: left"
        Me.Text7.Text = "Expiration"
        Me.Text7.Top = 0.299!
        Me.Text7.Width = 0.75!
        '
        'Text8
        '
        Me.Text8.Height = 0.1636667!
        Me.Text8.HyperLink = Nothing
        Me.Text8.Left = 4.213!
        Me.Text8.Name = "Text8"
        Me.Text8.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "10pt; font-weight: bold; text-align: center"
        Me.Text8.Text = "CFR"
        Me.Text8.Top = 0.152!
        Me.Text8.Width = 0.75!
        '
        'Text9
        '
        Me.Text9.Height = 0.1636667!
        Me.Text9.HyperLink = Nothing
        Me.Text9.Left = 5.93!
        Me.Text9.Name = "Text9"
        Me.Text9.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "10pt; font-weight: bold; text-align: center"
        Me.Text9.Text = "IATA"
        Me.Text9.Top = 0.152!
        Me.Text9.Width = 0.75!
        '
        'Text10
        '
        Me.Text10.Height = 0.1636667!
        Me.Text10.HyperLink = Nothing
        Me.Text10.Left = 7.635!
        Me.Text10.Name = "Text10"
        Me.Text10.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "10pt; font-weight: bold; text-align: center"
        Me.Text10.Text = "IMDG"
        Me.Text10.Top = 0.152!
        Me.Text10.Width = 0.75!
        '
        'Text11
        '
        Me.Text11.Height = 0.1569444!
        Me.Text11.HyperLink = Nothing
        Me.Text11.Left = 8.112!
        Me.Text11.Name = "Text11"
        Me.Text11.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: left"
        Me.Text11.Text = "Expiration"
        Me.Text11.Top = 0.299!
        Me.Text11.Width = 0.75!
        '
        'Text12
        '
        Me.Text12.Height = 0.1569444!
        Me.Text12.HyperLink = Nothing
        Me.Text12.Left = 7.298!
        Me.Text12.Name = "Text12"
        Me.Text12.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: left"
        Me.Text12.Text = "Certified"
        Me.Text12.Top = 0.299!
        Me.Text12.Width = 0.75!
        '
        'Line2
        '
        Me.Line2.Height = 0.0003333092!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.04272225!
        Me.Line2.Width = 10.02172!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 10.02172!
        Me.Line2.Y1 = 0.04272225!
        Me.Line2.Y2 = 0.04305556!
        '
        'Line3
        '
        Me.Line3.Height = 0.0003333092!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.09272224!
        Me.Line3.Width = 10.02172!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 10.02172!
        Me.Line3.Y1 = 0.09272224!
        Me.Line3.Y2 = 0.09305555!
        '
        'Line4
        '
        Me.Line4.Height = 0.0003333092!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.508!
        Me.Line4.Width = 10.02172!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 10.02172!
        Me.Line4.Y1 = 0.508!
        Me.Line4.Y2 = 0.5083333!
        '
        'Line5
        '
        Me.Line5.Height = 0.0003333092!
        Me.Line5.Left = 0.0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.4718889!
        Me.Line5.Width = 10.02172!
        Me.Line5.X1 = 0.0!
        Me.Line5.X2 = 10.02172!
        Me.Line5.Y1 = 0.4718889!
        Me.Line5.Y2 = 0.4722222!
        '
        'lblAirport
        '
        Me.lblAirport.Height = 0.1569444!
        Me.lblAirport.HyperLink = Nothing
        Me.lblAirport.Left = 0.033!
        Me.lblAirport.Name = "lblAirport"
        Me.lblAirport.Style = "background-color: White; color: Black; font-family: Times New Roman; font-size: " &
    "9pt; font-weight: bold; text-align: left"
        Me.lblAirport.Text = "Airport"
        Me.lblAirport.Top = 0.299!
        Me.lblAirport.Width = 0.6810001!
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
        Me.Field13.Left = 7.370833!
        Me.Field13.Name = "Field13"
        Me.Field13.Style = "background-color: White; color: Black; text-align: left"
        Me.Field13.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field13.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field13.Text = "PageNumber"
        Me.Field13.Top = 0.04027778!
        Me.Field13.Width = 0.5784721!
        '
        'EmployeeList
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.08333!
        Me.Sections.Add(Me.Section3)
        Me.Sections.Add(Me.Section1)
        Me.Sections.Add(Me.Section5)
        Me.Sections.Add(Me.Section2)
        Me.Sections.Add(Me.Section4)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-s" &
            "ize: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Hea" &
            "ding2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAirport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Section5 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Section3 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Text1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Section4 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents Section1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Text2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Section2 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Field13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtActive As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblActive As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtDept As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblDept As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtLocal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblAirport As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
