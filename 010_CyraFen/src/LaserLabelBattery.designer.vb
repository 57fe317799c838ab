<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LaserLabelBattery
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer... 
    'Do not modify it using the code editor.
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LaserLabelBattery))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblFromCaption = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblToCaption = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFrom = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtChemicalID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBattery = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.lblFromCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblToCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBattery, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblFromCaption, Me.lblToCaption, Me.lblFrom, Me.lblTo, Me.txtChemicalID, Me.txtBattery})
        Me.Detail1.Height = 4.135417!
        Me.Detail1.Name = "Detail1"
        '
        'lblFromCaption
        '
        Me.lblFromCaption.Height = 0.1875!
        Me.lblFromCaption.HyperLink = ""
        Me.lblFromCaption.Left = 0.02083333!
        Me.lblFromCaption.Name = "lblFromCaption"
        Me.lblFromCaption.Style = "font-family: Courier New; font-size: 12pt; text-align: left; ddo-char-set: 0"
        Me.lblFromCaption.Text = "From"
        Me.lblFromCaption.Top = 2.15625!
        Me.lblFromCaption.Width = 0.4430556!
        '
        'lblToCaption
        '
        Me.lblToCaption.Height = 0.25!
        Me.lblToCaption.HyperLink = ""
        Me.lblToCaption.Left = 0.0!
        Me.lblToCaption.Name = "lblToCaption"
        Me.lblToCaption.Style = "font-family: Courier New; font-size: 12pt; text-align: left; ddo-char-set: 0"
        Me.lblToCaption.Text = "To"
        Me.lblToCaption.Top = 3.125!
        Me.lblToCaption.Width = 0.5!
        '
        'lblFrom
        '
        Me.lblFrom.DataField = "NewCompany"
        Me.lblFrom.Height = 0.9250002!
        Me.lblFrom.HyperLink = ""
        Me.lblFrom.Left = 0.66!
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Style = "font-size: 10pt; text-align: left"
        Me.lblFrom.Text = "From"
        Me.lblFrom.Top = 2.167!
        Me.lblFrom.Width = 5.115!
        '
        'lblTo
        '
        Me.lblTo.DataField = "NewCustomer"
        Me.lblTo.Height = 0.9375!
        Me.lblTo.HyperLink = ""
        Me.lblTo.Left = 0.66!
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Style = "font-size: 10pt; text-align: left"
        Me.lblTo.Text = "To"
        Me.lblTo.Top = 3.125333!
        Me.lblTo.Width = 5.115!
        '
        'txtChemicalID
        '
        Me.txtChemicalID.DataField = "ChemicalID"
        Me.txtChemicalID.Height = 0.1979167!
        Me.txtChemicalID.Left = 2.9375!
        Me.txtChemicalID.Name = "txtChemicalID"
        Me.txtChemicalID.Text = "ChemicalID"
        Me.txtChemicalID.Top = 3.5!
        Me.txtChemicalID.Visible = False
        Me.txtChemicalID.Width = 1.0!
        '
        'txtBattery
        '
        Me.txtBattery.Height = 0.27075!
        Me.txtBattery.Left = 0.02083333!
        Me.txtBattery.Name = "txtBattery"
        Me.txtBattery.Style = "font-size: 14pt; font-weight: bold"
        Me.txtBattery.Text = "NON-SPILLABLE BATTERY"
        Me.txtBattery.Top = 0.90625!
        Me.txtBattery.Width = 3.9375!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'LaserLabelBattery
        '
        Me.MasterReport = False
        Me.PageSettings.Gutter = 0.2!
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 2.25!
        Me.PageSettings.Margins.Right = 0.25!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.958333!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; f" &
            "ont-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblFromCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblToCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBattery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblFromCaption As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblToCaption As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblFrom As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTo As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtChemicalID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBattery As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
