<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FedExGroundLarge
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Section5 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents txtQtyAndUnits As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Section3 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents Section4 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents Section1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedexNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Section2 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAddress As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtChemicalID As GrapeCity.ActiveReports.SectionReportModel.TextBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FedExGroundLarge))
        Dim XmlDataSource1 As GrapeCity.ActiveReports.Data.XMLDataSource = New GrapeCity.ActiveReports.Data.XMLDataSource()
        Me.Section5 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtQtyAndUnits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtChemicalID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Section3 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Section4 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Section1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedexNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Section2 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtQtyAndUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedexNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Section5
        '
        Me.Section5.ColumnSpacing = 0!
        Me.Section5.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtQtyAndUnits, Me.txtShippingName, Me.Line1, Me.txtChemicalID})
        Me.Section5.Height = 0.2085001!
        Me.Section5.KeepTogether = True
        Me.Section5.Name = "Section5"
        '
        'txtQtyAndUnits
        '
        Me.txtQtyAndUnits.DataField = "'= [@QtyUnits]"
        Me.txtQtyAndUnits.Height = 0.1527778!
        Me.txtQtyAndUnits.Left = 4.754167!
        Me.txtQtyAndUnits.Name = "txtQtyAndUnits"
        Me.txtQtyAndUnits.Style = "text-align: center"
        Me.txtQtyAndUnits.Text = "QtyAndUnits"
        Me.txtQtyAndUnits.Top = 0.009722223!
        Me.txtQtyAndUnits.Width = 1.429167!
        '
        'txtShippingName
        '
        Me.txtShippingName.Height = 0.1666667!
        Me.txtShippingName.HyperLink = ""
        Me.txtShippingName.Left = 0.2722222!
        Me.txtShippingName.Name = "txtShippingName"
        Me.txtShippingName.Style = "text-align: left"
        Me.txtShippingName.Text = "ShippingName"
        Me.txtShippingName.Top = 0.009722223!
        Me.txtShippingName.Width = 4.306944!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.3111111!
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1868056!
        Me.Line1.Width = 5.852778!
        Me.Line1.X1 = 0.3111111!
        Me.Line1.X2 = 6.163889!
        Me.Line1.Y1 = 0.1868056!
        Me.Line1.Y2 = 0.1868056!
        '
        'txtChemicalID
        '
        Me.txtChemicalID.DataField = "ChemicalID"
        Me.txtChemicalID.Height = 0.159!
        Me.txtChemicalID.Left = 5.5!
        Me.txtChemicalID.Name = "txtChemicalID"
        Me.txtChemicalID.Style = "text-align: left"
        Me.txtChemicalID.Tag = ""
        Me.txtChemicalID.Text = "ChemicalID"
        Me.txtChemicalID.Top = 0.021!
        Me.txtChemicalID.Visible = False
        Me.txtChemicalID.Width = 0.9694451!
        '
        'Section3
        '
        Me.Section3.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.Section3.Height = 0!
        Me.Section3.Name = "Section3"
        '
        'Section4
        '
        Me.Section4.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.Section4.Height = 0!
        Me.Section4.KeepTogether = True
        Me.Section4.Name = "Section4"
        '
        'Section1
        '
        Me.Section1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field1, Me.TextBox1, Me.txtFedexNum})
        Me.Section1.Height = 0.7145833!
        Me.Section1.Name = "Section1"
        '
        'Field1
        '
        Me.Field1.CanGrow = False
        Me.Field1.DataField = "EmergencyNum"
        Me.Field1.Height = 0.4180556!
        Me.Field1.Left = 0.2722222!
        Me.Field1.Name = "Field1"
        Me.Field1.Style = "text-align: left"
        Me.Field1.Text = "EmergencyNum"
        Me.Field1.Top = 0.09722222!
        Me.Field1.Width = 1.701389!
        '
        'TextBox1
        '
        Me.TextBox1.CanGrow = False
        Me.TextBox1.DataField = "UserField"
        Me.TextBox1.Height = 0.4027778!
        Me.TextBox1.Left = 2.080555!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "text-align: left"
        Me.TextBox1.Text = "UserField"
        Me.TextBox1.Top = 0.09722222!
        Me.TextBox1.Width = 2.586111!
        '
        'txtFedexNum
        '
        Me.txtFedexNum.Height = 0.4229167!
        Me.txtFedexNum.Left = 4.732639!
        Me.txtFedexNum.Name = "txtFedexNum"
        Me.txtFedexNum.Style = "text-align: left"
        Me.txtFedexNum.Text = "FedExNum"
        Me.txtFedexNum.Top = 0.08055556!
        Me.txtFedexNum.Width = 1.45!
        '
        'Section2
        '
        Me.Section2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field7, Me.Field8, Me.txtAddress})
        Me.Section2.Height = 1.545833!
        Me.Section2.Name = "Section2"
        '
        'Field7
        '
        Me.Field7.CanGrow = False
        Me.Field7.DataField = "UPSBuild"
        Me.Field7.Height = 0.3625!
        Me.Field7.Left = 0.2722222!
        Me.Field7.Name = "Field7"
        Me.Field7.Style = "text-align: left"
        Me.Field7.Text = "UPSBuild"
        Me.Field7.Top = 0.6222223!
        Me.Field7.Width = 3.918056!
        '
        'Field8
        '
        Me.Field8.CanGrow = False
        Me.Field8.DataField = "EmployeeName"
        Me.Field8.Height = 0.4083333!
        Me.Field8.Left = 4.443056!
        Me.Field8.Name = "Field8"
        Me.Field8.Style = "text-align: left"
        Me.Field8.Text = "EmployeeName"
        Me.Field8.Top = 1.059722!
        Me.Field8.Width = 1.75!
        '
        'txtAddress
        '
        Me.txtAddress.Height = 0.1770833!
        Me.txtAddress.HyperLink = ""
        Me.txtAddress.Left = 0.2722222!
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Style = "text-align: left"
        Me.txtAddress.Text = "Address"
        Me.txtAddress.Top = 0.2625!
        Me.txtAddress.Width = 4.144444!
        '
        'FedExGroundLarge
        '
        Me.MasterReport = False
        XmlDataSource1.FileURL = "C:\Inetpub\wwwroot\HazWeb\Reports\Data\FedExGroundLarge.xml"
        XmlDataSource1.RecordsetPattern = "//FedExGroundLarge"
        Me.DataSource = XmlDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.2!
        Me.PageSettings.Margins.Left = 0.2!
        Me.PageSettings.Margins.Right = 0.2!
        Me.PageSettings.Margins.Top = 0.2!
        Me.PageSettings.PaperHeight = 4.25!
        Me.PageSettings.PaperWidth = 7.0!
        Me.PrintWidth = 6.541667!
        Me.Sections.Add(Me.Section3)
        Me.Sections.Add(Me.Section1)
        Me.Sections.Add(Me.Section5)
        Me.Sections.Add(Me.Section2)
        Me.Sections.Add(Me.Section4)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtQtyAndUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedexNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
