<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FedExGroundImage
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FedExGroundImage))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtShippingName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text46 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Picture3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Text51 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtEmergencyNum2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPrintDate1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintDate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Height = 0.0!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Picture1, Me.txtShippingName, Me.Text37, Me.Text41, Me.Text46, Me.Text47, Me.Text48, Me.Text49, Me.Label1, Me.Picture3, Me.Text51, Me.txtEmergencyNum2, Me.txtFedExNum, Me.txtCustName1, Me.Field8, Me.txtPrintDate1})
        Me.ReportHeader1.Height = 5.90625!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Picture1
        '
        Me.Picture1.Height = 4.3125!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Left = 1.09375!
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Top = 1.03125!
        Me.Picture1.Width = 4.3125!
        '
        'txtShippingName
        '
        Me.txtShippingName.Height = 1.3125!
        Me.txtShippingName.Left = 1.28125!
        Me.txtShippingName.Name = "txtShippingName"
        Me.txtShippingName.Style = "font-size: 8pt"
        Me.txtShippingName.Text = "Shipping Name"
        Me.txtShippingName.Top = 2.5!
        Me.txtShippingName.Width = 3.9375!
        '
        'Text37
        '
        Me.Text37.Height = 0.1416667!
        Me.Text37.HyperLink = ""
        Me.Text37.Left = 5.739583!
        Me.Text37.Name = "Text37"
        Me.Text37.Style = "font-size: 8pt; font-style: italic; text-align: left"
        Me.Text37.Text = "Sample Compliance Office"
        Me.Text37.Top = 0.0625!
        Me.Text37.Width = 1.409722!
        '
        'Text41
        '
        Me.Text41.Height = 0.1416667!
        Me.Text41.HyperLink = ""
        Me.Text41.Left = 5.739583!
        Me.Text41.Name = "Text41"
        Me.Text41.Style = "font-size: 8pt; font-style: italic; text-align: left"
        Me.Text41.Text = "PO Box 1000"
        Me.Text41.Top = 0.1875!
        Me.Text41.Width = 1.409722!
        '
        'Text46
        '
        Me.Text46.Height = 0.1416667!
        Me.Text46.HyperLink = ""
        Me.Text46.Left = 5.739583!
        Me.Text46.Name = "Text46"
        Me.Text46.Style = "font-size: 8pt; font-style: italic; text-align: left"
        Me.Text46.Text = "Anytown, ST  00000  USA"
        Me.Text46.Top = 0.3125!
        Me.Text46.Width = 1.409722!
        '
        'Text47
        '
        Me.Text47.Height = 0.1416667!
        Me.Text47.HyperLink = ""
        Me.Text47.Left = 6.114583!
        Me.Text47.Name = "Text47"
        Me.Text47.Style = "color: #0000FF; font-size: 8pt; text-align: left; text-decoration: underline"
        Me.Text47.Text = "www.papers-online.example"
        Me.Text47.Top = 0.4375!
        Me.Text47.Width = 1.409722!
        '
        'Text48
        '
        Me.Text48.Height = 0.1416667!
        Me.Text48.HyperLink = ""
        Me.Text48.Left = 6.114583!
        Me.Text48.Name = "Text48"
        Me.Text48.Style = "color: #0000FF; font-size: 8pt; text-align: left; text-decoration: underline"
        Me.Text48.Text = "Hazmat@papers-online.example"
        Me.Text48.Top = 0.5625!
        Me.Text48.Width = 1.409722!
        '
        'Text49
        '
        Me.Text49.Height = 0.1416667!
        Me.Text49.HyperLink = ""
        Me.Text49.Left = 5.739583!
        Me.Text49.Name = "Text49"
        Me.Text49.Style = "font-size: 8pt; text-align: left"
        Me.Text49.Text = "Web:"
        Me.Text49.Top = 0.4375!
        Me.Text49.Width = 0.3625!
        '
        'Label1
        '
        Me.Label1.Height = 0.1416667!
        Me.Label1.HyperLink = ""
        Me.Label1.Left = 5.739583!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 8pt; text-align: left"
        Me.Label1.Text = "E-Mail:"
        Me.Label1.Top = 0.5625!
        Me.Label1.Width = 0.3930556!
        '
        'Picture3
        '
        Me.Picture3.Height = 0.6000001!
        Me.Picture3.ImageData = CType(resources.GetObject("Picture3.ImageData"), System.IO.Stream)
        Me.Picture3.Left = 3.739583!
        Me.Picture3.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture3.Name = "Picture3"
        Me.Picture3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Picture3.Top = 0.1875!
        Me.Picture3.Width = 1.991667!
        '
        'Text51
        '
        Me.Text51.Height = 0.1416667!
        Me.Text51.HyperLink = ""
        Me.Text51.Left = 3.739583!
        Me.Text51.Name = "Text51"
        Me.Text51.Style = "font-size: 8pt; font-style: italic; text-align: left"
        Me.Text51.Text = "This document was produced by"
        Me.Text51.Top = 0.0625!
        Me.Text51.Width = 1.913194!
        '
        'txtEmergencyNum2
        '
        Me.txtEmergencyNum2.CanGrow = False
        Me.txtEmergencyNum2.DataField = "EmergencyNum"
        Me.txtEmergencyNum2.Height = 0.1875!
        Me.txtEmergencyNum2.Left = 2.552083!
        Me.txtEmergencyNum2.Name = "txtEmergencyNum2"
        Me.txtEmergencyNum2.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum2.Text = "EmergencyNum"
        Me.txtEmergencyNum2.Top = 1.875!
        Me.txtEmergencyNum2.Width = 1.168056!
        '
        'txtFedExNum
        '
        Me.txtFedExNum.Height = 0.1888889!
        Me.txtFedExNum.Left = 1.270833!
        Me.txtFedExNum.Name = "txtFedExNum"
        Me.txtFedExNum.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExNum.Text = "FedExNum"
        Me.txtFedExNum.Top = 1.875!
        Me.txtFedExNum.Width = 1.047222!
        '
        'txtCustName1
        '
        Me.txtCustName1.CanGrow = False
        Me.txtCustName1.DataField = "CUSTNAME"
        Me.txtCustName1.Height = 0.125!
        Me.txtCustName1.Left = 1.28125!
        Me.txtCustName1.Name = "txtCustName1"
        Me.txtCustName1.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName1.Text = "CUSTNAME"
        Me.txtCustName1.Top = 2.1875!
        Me.txtCustName1.Width = 2.4375!
        '
        'Field8
        '
        Me.Field8.CanGrow = False
        Me.Field8.DataField = "EmployeeName"
        Me.Field8.Height = 0.1875!
        Me.Field8.Left = 1.3125!
        Me.Field8.Name = "Field8"
        Me.Field8.Style = "font-size: 8pt; text-align: left"
        Me.Field8.Text = "EmployeeName"
        Me.Field8.Top = 4.75!
        Me.Field8.Width = 2.0625!
        '
        'txtPrintDate1
        '
        Me.txtPrintDate1.CanGrow = False
        Me.txtPrintDate1.Height = 0.1875!
        Me.txtPrintDate1.Left = 3.447917!
        Me.txtPrintDate1.Name = "txtPrintDate1"
        Me.txtPrintDate1.Style = "font-size: 8pt; text-align: left"
        Me.txtPrintDate1.Text = "PrintDate"
        Me.txtPrintDate1.Top = 4.75!
        Me.txtPrintDate1.Width = 0.75!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label2})
        Me.ReportFooter1.Height = 0.1979167!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Label2
        '
        Me.Label2.Height = 0.1416667!
        Me.Label2.HyperLink = ""
        Me.Label2.Left = 2.635417!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: #0000FF; font-size: 8pt; text-align: center; text-decoration: underline"
        Me.Label2.Text = "www.papers-online.example"
        Me.Label2.Top = 0.01041667!
        Me.Label2.Width = 1.409722!
        '
        'FedExGroundImage
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.6!
        Me.PageSettings.Margins.Left = 0.2!
        Me.PageSettings.Margins.Right = 0.2!
        Me.PageSettings.Margins.Top = 0.2!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5625!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
        "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
        "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintDate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents txtShippingName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents Text37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text46 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text47 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text48 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text49 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Picture3 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents Text51 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtEmergencyNum2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCustName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPrintDate1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
