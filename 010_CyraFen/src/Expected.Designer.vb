Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Expected
    Inherits SectionReport
    Private WithEvents Detail1 As Detail
    Private WithEvents picNonRadioActive As Picture
    Private WithEvents txtCompanyAddress As TextBox
    Private WithEvents txtCompanyName As TextBox
    Private WithEvents txtClassWithSub As TextBox
    Private WithEvents picRadioActive As Picture
    Private WithEvents txtUNNumStripped As TextBox
    Private WithEvents PageHeader1 As PageHeader
    Private WithEvents PageFooter1 As PageFooter
    Private WithEvents txtChemicalID As TextBox

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(Expected))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.picNonRadioActive = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtCompanyAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCompanyName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtClassWithSub = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picRadioActive = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtUNNumStripped = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtChemicalID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.picNonRadioActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClassWithSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRadioActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUNNumStripped, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picNonRadioActive, Me.txtCompanyAddress, Me.txtCompanyName, Me.txtClassWithSub, Me.picRadioActive, Me.txtUNNumStripped, Me.txtChemicalID})
        Me.Detail1.Height = 4.157639!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'picNonRadioActive
        '
        Me.picNonRadioActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.picNonRadioActive.Height = 4.020833!
        Me.picNonRadioActive.HyperLink = Nothing
        Me.picNonRadioActive.ImageData = CType(resources.GetObject("picNonRadioActive.ImageData"), System.IO.Stream)
        Me.picNonRadioActive.Left = 0.1409722!
        Me.picNonRadioActive.Name = "picNonRadioActive"
        Me.picNonRadioActive.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picNonRadioActive.Top = 0.06041666!
        Me.picNonRadioActive.Width = 4.100695!
        '
        'txtCompanyAddress
        '
        Me.txtCompanyAddress.Height = 0.1736111!
        Me.txtCompanyAddress.Left = 0.3826389!
        Me.txtCompanyAddress.Name = "txtCompanyAddress"
        Me.txtCompanyAddress.Style = "color: Black; font-weight: bold; text-align: center"
        Me.txtCompanyAddress.Text = "CompanyAddress"
        Me.txtCompanyAddress.Top = 3.322917!
        Me.txtCompanyAddress.Width = 3.625!
        '
        'txtCompanyName
        '
        Me.txtCompanyName.CanGrow = False
        Me.txtCompanyName.DataField = "CompanyName"
        Me.txtCompanyName.Height = 0.1611111!
        Me.txtCompanyName.Left = 0.3826389!
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Style = "color: Black; font-weight: bold; text-align: center"
        Me.txtCompanyName.Text = "CompanyName"
        Me.txtCompanyName.Top = 3.101389!
        Me.txtCompanyName.Width = 3.625!
        '
        'txtClassWithSub
        '
        Me.txtClassWithSub.CanGrow = False
        Me.txtClassWithSub.Height = 0.2215278!
        Me.txtClassWithSub.Left = 1.26875!
        Me.txtClassWithSub.Name = "txtClassWithSub"
        Me.txtClassWithSub.Style = "color: Black; font-size: 12pt; font-weight: bold; text-align: center"
        Me.txtClassWithSub.Text = "ClassWithSub"
        Me.txtClassWithSub.Top = 2.255556!
        Me.txtClassWithSub.Width = 1.741667!
        '
        'picRadioActive
        '
        Me.picRadioActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.picRadioActive.Height = 2.25!
        Me.picRadioActive.HyperLink = Nothing
        Me.picRadioActive.ImageData = CType(resources.GetObject("picRadioActive.ImageData"), System.IO.Stream)
        Me.picRadioActive.Left = 0.16!
        Me.picRadioActive.Name = "picRadioActive"
        Me.picRadioActive.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picRadioActive.Top = 0.07400012!
        Me.picRadioActive.Width = 3.292361!
        '
        'txtUNNumStripped
        '
        Me.txtUNNumStripped.CanGrow = False
        Me.txtUNNumStripped.Height = 0.3222222!
        Me.txtUNNumStripped.Left = 1.2475!
        Me.txtUNNumStripped.Name = "txtUNNumStripped"
        Me.txtUNNumStripped.Style = "background-color: White; color: Black; font-size: 20pt; font-weight: bold; text-" &
    "align: left"
        Me.txtUNNumStripped.Text = "UNNumStripped"
        Me.txtUNNumStripped.Top = 1.362889!
        Me.txtUNNumStripped.Width = 1.832639!
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'txtChemicalID
        '
        Me.txtChemicalID.DataField = "ChemicalID"
        Me.txtChemicalID.Height = 0.2!
        Me.txtChemicalID.Left = 4.365!
        Me.txtChemicalID.Name = "txtChemicalID"
        Me.txtChemicalID.Text = "ChemicalID"
        Me.txtChemicalID.Top = 0.479!
        Me.txtChemicalID.Visible = False
        Me.txtChemicalID.Width = 1.0!
        '
        'Expected
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.1368055!
        Me.PageSettings.Margins.Left = 0.1284722!
        Me.PageSettings.Margins.Right = 0.1368055!
        Me.PageSettings.Margins.Top = 0.1284722!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 5.943055!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" &
            "nt-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.picNonRadioActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClassWithSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRadioActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUNNumStripped, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

End Class
