Imports CommonSystem
Imports GrapeCity.ActiveReports

''' <summary>
''' Lays out a landscape customer list with sections added in this order: report header, page
''' header, detail, page footer, report footer. Each detail row shows one customer's columns above a
''' barcode of its CustomerID.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class CustomerList
    Inherits SectionReport

    ''' <summary>
    ''' Must be set before the report runs, because ReportStart reads Sys.objSecurity and
    ''' Sys.objCommonDB.
    ''' </summary>
    Public Sys As clsSystem

    ''' <summary>
    ''' Builds every section and control, but loads no data; rows are bound only when ReportStart
    ''' runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Leaves disposal of the sections and controls to the SectionReport base.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CustomerList))
        Me.Section5 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Barcode1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Field4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Section3 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Text1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Section4 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Section1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Text2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Section2 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Field13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Section5
        '
        Me.Section5.ColumnSpacing = 0.0!
        Me.Section5.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Barcode1, Me.Field4, Me.Field5, Me.Field6, Me.Field7, Me.Field8, Me.Field9, Me.Field10, Me.Field11})
        Me.Section5.Height = 0.712!
        Me.Section5.KeepTogether = True
        Me.Section5.Name = "Section5"
        '
        'Barcode1
        '
        Me.Barcode1.DataField = "CustomerID"
        Me.Barcode1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode1.Height = 0.33!
        Me.Barcode1.Left = 0!
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Code39
        Me.Barcode1.Text = "Barcode1"
        Me.Barcode1.Top = 0.282!
        Me.Barcode1.Width = 4.076!
        '
        'Field4
        '
        Me.Field4.CanGrow = False
        Me.Field4.DataField = "CustomerID"
        Me.Field4.Height = 0.1611111!
        Me.Field4.Left = 0!
        Me.Field4.Name = "Field4"
        Me.Field4.Style = "background-color: White; color: Black; text-align: left"
        Me.Field4.Text = "CustomerID"
        Me.Field4.Top = 0.04027778!
        Me.Field4.Width = 0.8458334!
        '
        'Field5
        '
        Me.Field5.CanGrow = False
        Me.Field5.DataField = "ORGANIZATIONNAME"
        Me.Field5.Height = 0.1611111!
        Me.Field5.Left = 1.006944!
        Me.Field5.Name = "Field5"
        Me.Field5.Style = "background-color: White; color: Black; text-align: left"
        Me.Field5.Text = "ORGANIZATIONNAME"
        Me.Field5.Top = 0.04027778!
        Me.Field5.Width = 1.490278!
        '
        'Field6
        '
        Me.Field6.CanGrow = False
        Me.Field6.DataField = "ADDRESS"
        Me.Field6.Height = 0.1611111!
        Me.Field6.Left = 2.5375!
        Me.Field6.Name = "Field6"
        Me.Field6.Style = "background-color: White; color: Black; text-align: left"
        Me.Field6.Text = "ADDRESS"
        Me.Field6.Top = 0.04027778!
        Me.Field6.Width = 2.795139!
        '
        'Field7
        '
        Me.Field7.CanGrow = False
        Me.Field7.DataField = "CITY"
        Me.Field7.Height = 0.1611111!
        Me.Field7.Left = 4.188889!
        Me.Field7.Name = "Field7"
        Me.Field7.Style = "background-color: White; color: Black; text-align: left"
        Me.Field7.Text = "CITY"
        Me.Field7.Top = 0.2819445!
        Me.Field7.Width = 1.772222!
        '
        'Field8
        '
        Me.Field8.CanGrow = False
        Me.Field8.DataField = "State"
        Me.Field8.Height = 0.1611111!
        Me.Field8.Left = 5.397222!
        Me.Field8.Name = "Field8"
        Me.Field8.Style = "background-color: White; color: Black; text-align: left"
        Me.Field8.Text = "State"
        Me.Field8.Top = 0.04027778!
        Me.Field8.Width = 0.2819445!
        '
        'Field9
        '
        Me.Field9.CanGrow = False
        Me.Field9.DataField = "PostalCode"
        Me.Field9.Height = 0.1611111!
        Me.Field9.Left = 6.041667!
        Me.Field9.Name = "Field9"
        Me.Field9.Style = "background-color: White; color: Black; text-align: left"
        Me.Field9.Text = "PostalCode"
        Me.Field9.Top = 0.04027778!
        Me.Field9.Width = 0.7166666!
        '
        'Field10
        '
        Me.Field10.CanGrow = False
        Me.Field10.DataField = "ContactName"
        Me.Field10.Height = 0.1611111!
        Me.Field10.Left = 6.806944!
        Me.Field10.Name = "Field10"
        Me.Field10.Style = "background-color: White; color: Black; text-align: left"
        Me.Field10.Text = "ContactName"
        Me.Field10.Top = 0.04027778!
        Me.Field10.Width = 1.047222!
        '
        'Field11
        '
        Me.Field11.CanGrow = False
        Me.Field11.DataField = "PhoneNumber"
        Me.Field11.Height = 0.1611111!
        Me.Field11.Left = 7.934722!
        Me.Field11.Name = "Field11"
        Me.Field11.Style = "background-color: White; color: Black; text-align: left"
        Me.Field11.Text = "PhoneNumber"
        Me.Field11.Top = 0.04027778!
        Me.Field11.Width = 1.006944!
        '
        'Section3
        '
        Me.Section3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text1, Me.lblPrintDate, Me.Line1})
        Me.Section3.Height = 0.6166667!
        Me.Section3.Name = "Section3"
        '
        'Text1
        '
        Me.Text1.Height = 0.2333333!
        Me.Text1.HyperLink = Nothing
        Me.Text1.Left = 0!
        Me.Text1.Name = "Text1"
        Me.Text1.Style = "background-color: White; color: Black; font-size: 14pt; font-weight: bold; text-" &
    "align: left"
        Me.Text1.Text = "Customers"
        Me.Text1.Top = 0.1208333!
        Me.Text1.Width = 2.618056!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.CanGrow = False
        Me.lblPrintDate.DataField = "'= [@DateTime]"
        Me.lblPrintDate.Height = 0.1604167!
        Me.lblPrintDate.Left = 0!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "background-color: White; color: Black; font-style: italic; text-align: left"
        Me.lblPrintDate.Text = "'= [@DateTime]"
        Me.lblPrintDate.Top = 0.4430556!
        Me.lblPrintDate.Width = 1.318056!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.008333334!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1083333!
        Me.Line1.Width = 8.973611!
        Me.Line1.X1 = 0.008333334!
        Me.Line1.X2 = 8.981944!
        Me.Line1.Y1 = 0.1083333!
        Me.Line1.Y2 = 0.1083333!
        '
        'Section4
        '
        Me.Section4.Height = 0!
        Me.Section4.KeepTogether = True
        Me.Section4.Name = "Section4"
        '
        'Section1
        '
        Me.Section1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text2, Me.Text3, Me.Text4, Me.Text5, Me.Text6, Me.Text7, Me.Text8, Me.Text9, Me.Line2, Me.Line3, Me.Line4, Me.Line5})
        Me.Section1.Height = 0.4166667!
        Me.Section1.Name = "Section1"
        '
        'Text2
        '
        Me.Text2.Height = 0.1569444!
        Me.Text2.HyperLink = Nothing
        Me.Text2.Left = 0!
        Me.Text2.Name = "Text2"
        Me.Text2.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text2.Text = "Customer ID"
        Me.Text2.Top = 0.1208333!
        Me.Text2.Width = 0.8458334!
        '
        'Text3
        '
        Me.Text3.Height = 0.1569444!
        Me.Text3.HyperLink = Nothing
        Me.Text3.Left = 0.9263889!
        Me.Text3.Name = "Text3"
        Me.Text3.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text3.Text = "OrganizationName"
        Me.Text3.Top = 0.1208333!
        Me.Text3.Width = 1.570833!
        '
        'Text4
        '
        Me.Text4.Height = 0.1569444!
        Me.Text4.HyperLink = Nothing
        Me.Text4.Left = 2.5375!
        Me.Text4.Name = "Text4"
        Me.Text4.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text4.Text = "Address"
        Me.Text4.Top = 0.1208333!
        Me.Text4.Width = 1.168056!
        '
        'Text5
        '
        Me.Text5.Height = 0.1569444!
        Me.Text5.HyperLink = Nothing
        Me.Text5.Left = 4.188889!
        Me.Text5.Name = "Text5"
        Me.Text5.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text5.Text = "City"
        Me.Text5.Top = 0.1208333!
        Me.Text5.Width = 0.4430556!
        '
        'Text6
        '
        Me.Text6.Height = 0.1569444!
        Me.Text6.HyperLink = Nothing
        Me.Text6.Left = 5.397222!
        Me.Text6.Name = "Text6"
        Me.Text6.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text6.Text = "State"
        Me.Text6.Top = 0.1208333!
        Me.Text6.Width = 0.3625!
        '
        'Text7
        '
        Me.Text7.Height = 0.1569444!
        Me.Text7.HyperLink = Nothing
        Me.Text7.Left = 6.041667!
        Me.Text7.Name = "Text7"
        Me.Text7.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text7.Text = "Zip"
        Me.Text7.Top = 0.1208333!
        Me.Text7.Width = 0.4430556!
        '
        'Text8
        '
        Me.Text8.Height = 0.1569444!
        Me.Text8.HyperLink = Nothing
        Me.Text8.Left = 6.847222!
        Me.Text8.Name = "Text8"
        Me.Text8.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text8.Text = "Contact Name"
        Me.Text8.Top = 0.1208333!
        Me.Text8.Width = 0.9263889!
        '
        'Text9
        '
        Me.Text9.Height = 0.1569444!
        Me.Text9.HyperLink = Nothing
        Me.Text9.Left = 7.934722!
        Me.Text9.Name = "Text9"
        Me.Text9.Style = "background-color: White; color: Black; font-family: Times New Roman; font-weight:" &
    " bold; text-align: left"
        Me.Text9.Text = "PhoneNumber"
        Me.Text9.Top = 0.1208333!
        Me.Text9.Width = 0.9666666!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.08055556!
        Me.Line2.Width = 8.973611!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 8.973611!
        Me.Line2.Y1 = 0.08055556!
        Me.Line2.Y2 = 0.08055556!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3222222!
        Me.Line3.Width = 8.959028!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 8.959028!
        Me.Line3.Y1 = 0.3222222!
        Me.Line3.Y2 = 0.3222222!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.3625!
        Me.Line4.Width = 8.973611!
        Me.Line4.X1 = 0!
        Me.Line4.X2 = 8.973611!
        Me.Line4.Y1 = 0.3625!
        Me.Line4.Y2 = 0.3625!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.04027778!
        Me.Line5.Width = 8.973611!
        Me.Line5.X1 = 0!
        Me.Line5.X2 = 8.973611!
        Me.Line5.Y1 = 0.04027778!
        Me.Line5.Y2 = 0.04027778!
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
        Me.Field13.Left = 8.377778!
        Me.Field13.Name = "Field13"
        Me.Field13.Style = "background-color: White; color: Black; text-align: left"
        Me.Field13.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Field13.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Field13.Text = "PageNumber"
        Me.Field13.Top = 0.04027778!
        Me.Field13.Width = 0.5784721!
        '
        'CustomerList
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.0!
        Me.Sections.Add(Me.Section3)
        Me.Sections.Add(Me.Section1)
        Me.Sections.Add(Me.Section5)
        Me.Sections.Add(Me.Section2)
        Me.Sections.Add(Me.Section4)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" &
            "-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Detail section, repeated once for each row of ReportData. KeepTogether keeps a row's text
    ''' fields and barcode from being split across a page break.
    ''' </summary>
    Private WithEvents Section5 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Field4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Must stay declared WithEvents, because Section3_Format attaches to it through Handles.
    ''' </summary>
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
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Section2 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    ''' <summary>
    ''' Has no DataField; the PageCount summary over all pages fills its text at render time.
    ''' </summary>
    Private WithEvents Field13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Bound to CustomerID and drawn as Code39, so IDs with characters Code39 cannot encode will
    ''' not render as a barcode.
    ''' </summary>
    Private WithEvents Barcode1 As GrapeCity.ActiveReports.SectionReportModel.Barcode

    ''' <summary>
    ''' ReportStart fires before any section is formatted, so the data source set here is what the
    ''' detail rows bind to. CompanyID passes through Utility.ApConv before it is placed inside the
    ''' quoted SQL literal.
    ''' </summary>
    Private Sub CustomerList_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' Stays Nothing unless OpenDataSet fills it, and is read only inside the success branch.
        Dim rsData As DataSet = Nothing

        ' Only customers of the signed-in company are selected, in CustomerID order.
        Dim strSql As String = "SELECT * FROM Customers " &
                               "WHERE CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "' " &
                               "ORDER BY CustomerID"

        ' If the query fails, no data source is assigned and the report runs without rows.
        If Sys.objCommonDB.OpenDataSet(strSql, rsData, "ReportData") Then
            ' Renames only the DataSet; the table keeps the name ReportData that DataMember refers
            ' to.
            rsData.DataSetName = "Report"

            ' DataSource is the whole DataSet, so DataMember below picks the table whose rows
            ' drive the detail section.
            Me.DataSource = rsData
            ' Must match the table name "ReportData" passed to OpenDataSet above, or no rows are
            ' bound.
            Me.DataMember = "ReportData"
        End If
    End Sub

    ''' <summary>
    ''' Section3 is the report header, so this runs once and the print date appears on the first
    ''' page only.
    ''' </summary>
    Private Sub Section3_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Section3.Format
        ' Replaces the designer's date expression at format time. "hh" is the 12-hour clock with
        ' "tt" as AM/PM, so 14:05 on 3 March 2024 prints as "2024-03-03 02:05 PM".
        lblPrintDate.Text = Format(Now, "yyyy-MM-dd hh:mm tt")
    End Sub
End Class
