<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FedExGround
    Inherits GrapeCity.ActiveReports.SectionReport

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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FedExGround))
        Dim XmlDataSource1 As GrapeCity.ActiveReports.Data.XMLDataSource = New GrapeCity.ActiveReports.Data.XMLDataSource
        Me.Section5 = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.txtUPSName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtChemicalID = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Section3 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.Section4 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.Section1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.Field4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtFedExNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Section2 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.txtUPSBuild = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtUNNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Field11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtClass = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.txtUPSName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSBuild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Section5
        '
        Me.Section5.ColumnSpacing = 0.0!
        Me.Section5.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtUPSName, Me.txtChemicalID})
        Me.Section5.Height = 0.9708334!
        Me.Section5.KeepTogether = True
        Me.Section5.Name = "Section5"
        '
        'txtUPSName
        '
        Me.txtUPSName.Height = 0.9333333!
        Me.txtUPSName.HyperLink = ""
        Me.txtUPSName.Left = 0.6708333!
        Me.txtUPSName.Name = "txtUPSName"
        Me.txtUPSName.Style = "text-align: left"
        Me.txtUPSName.Text = "UPSName"
        Me.txtUPSName.Top = 0.0!
        Me.txtUPSName.Width = 3.325!
        '
        'txtChemicalID
        '
        Me.txtChemicalID.DataField = "ChemicalID"
        Me.txtChemicalID.Height = 0.2291667!
        Me.txtChemicalID.Left = 4.479!
        Me.txtChemicalID.Name = "txtChemicalID"
        Me.txtChemicalID.Style = "text-align: left"
        Me.txtChemicalID.Tag = ""
        Me.txtChemicalID.Text = "ChemicalID"
        Me.txtChemicalID.Top = 0.291!
        Me.txtChemicalID.Visible = False
        Me.txtChemicalID.Width = 0.9694452!
        '
        'Section3
        '
        Me.Section3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Section3.Height = 0.0!
        Me.Section3.Name = "Section3"
        '
        'Section4
        '
        Me.Section4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Section4.Height = 0.0!
        Me.Section4.KeepTogether = True
        Me.Section4.Name = "Section4"
        '
        'Section1
        '
        Me.Section1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field4, Me.txtFedExNum})
        Me.Section1.Height = 0.6666667!
        Me.Section1.Name = "Section1"
        '
        'Field4
        '
        Me.Field4.CanGrow = False
        Me.Field4.DataField = "EmergencyNum"
        Me.Field4.Height = 0.375!
        Me.Field4.Left = 2.875!
        Me.Field4.Name = "Field4"
        Me.Field4.Style = "text-align: left"
        Me.Field4.Text = "EmergencyNum"
        Me.Field4.Top = 0.21875!
        Me.Field4.Width = 1.6875!
        '
        'txtFedExNum
        '
        Me.txtFedExNum.Height = 0.2291667!
        Me.txtFedExNum.Left = 0.7652778!
        Me.txtFedExNum.Name = "txtFedExNum"
        Me.txtFedExNum.Style = "text-align: left"
        Me.txtFedExNum.Tag = ""
        Me.txtFedExNum.Text = "FedExNum"
        Me.txtFedExNum.Top = 0.2215278!
        Me.txtFedExNum.Width = 2.094445!
        '
        'Section2
        '
        Me.Section2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtUPSBuild, Me.Field2, Me.txtUNNum, Me.Field11, Me.txtClass})
        Me.Section2.Height = 0.725!
        Me.Section2.Name = "Section2"
        '
        'txtUPSBuild
        '
        Me.txtUPSBuild.CanGrow = False
        Me.txtUPSBuild.DataField = "UPSBuild"
        Me.txtUPSBuild.Height = 0.18125!
        Me.txtUPSBuild.Left = 1.663194!
        Me.txtUPSBuild.Name = "txtUPSBuild"
        Me.txtUPSBuild.Style = "font-size: 8pt; text-align: left"
        Me.txtUPSBuild.Text = "UPSBuild"
        Me.txtUPSBuild.Top = 0.54375!
        Me.txtUPSBuild.Width = 2.9!
        '
        'Field2
        '
        Me.Field2.CanGrow = False
        Me.Field2.DataField = "QtyAndUnits"
        Me.Field2.Height = 0.2236111!
        Me.Field2.Left = 0.65625!
        Me.Field2.Name = "Field2"
        Me.Field2.Style = "text-align: left"
        Me.Field2.Text = "QtyAndUnits"
        Me.Field2.Top = 0.5236111!
        Me.Field2.Width = 0.6444445!
        '
        'txtUNNum
        '
        Me.txtUNNum.CanGrow = False
        Me.txtUNNum.DataField = "UN#"
        Me.txtUNNum.Height = 0.2236111!
        Me.txtUNNum.Left = 3.072917!
        Me.txtUNNum.Name = "txtUNNum"
        Me.txtUNNum.Style = "text-align: left"
        Me.txtUNNum.Text = "UNNum"
        Me.txtUNNum.Top = 0.1409722!
        Me.txtUNNum.Width = 0.8659722!
        '
        'Field11
        '
        Me.Field11.CanGrow = False
        Me.Field11.DataField = "PackGroup"
        Me.Field11.Height = 0.2236111!
        Me.Field11.Left = 4.039583!
        Me.Field11.Name = "Field11"
        Me.Field11.Style = "text-align: left"
        Me.Field11.Text = "PackGroup"
        Me.Field11.Top = 0.1409722!
        Me.Field11.Width = 0.3222222!
        '
        'txtClass
        '
        Me.txtClass.Height = 0.24375!
        Me.txtClass.HyperLink = ""
        Me.txtClass.Left = 1.107639!
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Style = "text-align: left"
        Me.txtClass.Text = "Class"
        Me.txtClass.Top = 0.1409722!
        Me.txtClass.Width = 1.8125!
        '
        'FedExGround
        '
        Me.MasterReport = False
        XmlDataSource1.FileURL = "C:\Inetpub\wwwroot\HazWeb\Reports\Data\FedExGround.xml"
        XmlDataSource1.RecordsetPattern = "//FedExGroundData"
        Me.DataSource = XmlDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.2!
        Me.PageSettings.Margins.Left = 0.225!
        Me.PageSettings.Margins.Right = 0.225!
        Me.PageSettings.Margins.Top = 0.225!
        Me.PageSettings.PaperHeight = 2.85!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperName = "Custom paper"
        Me.PageSettings.PaperWidth = 6.25!
        Me.PrintWidth = 5.75!
        Me.Sections.Add(Me.Section3)
        Me.Sections.Add(Me.Section1)
        Me.Sections.Add(Me.Section5)
        Me.Sections.Add(Me.Section2)
        Me.Sections.Add(Me.Section4)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: no" & _
                    "rmal; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtUPSName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSBuild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Section5 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents txtUPSName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Section3 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents Section4 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents Section1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents Field4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Section2 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents txtUPSBuild As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUNNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtClass As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtChemicalID As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
