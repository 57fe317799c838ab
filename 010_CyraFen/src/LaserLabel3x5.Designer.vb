'''<summary>
'''Summary description for LaserLabel3x5.
'''</summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LaserLabel3x5
    Inherits GrapeCity.ActiveReports.SectionReport

    'Required by the ActiveReports Designer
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LaserLabel3x5))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtLithBatt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtExplosiveID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtORMD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.shpORMD = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txtChemicalID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTemplateName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLTDQTY = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddText = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUNNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNoShippingPapers1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.txtLithBatt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExplosiveID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtORMD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLTDQTY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoShippingPapers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtLithBatt, Me.txtExplosiveID, Me.txtORMD, Me.shpORMD, Me.txtChemicalID, Me.txtTemplateName, Me.txtLTDQTY, Me.txtAddText, Me.txtShippingName, Me.txtUNNum, Me.txtNoShippingPapers1})
        Me.Detail1.Height = 2.5!
        Me.Detail1.Name = "Detail1"
        '
        'txtLithBatt
        '
        Me.txtLithBatt.Height = 1.908!
        Me.txtLithBatt.Left = 0.021!
        Me.txtLithBatt.Name = "txtLithBatt"
        Me.txtLithBatt.Style = "font-size: 24pt; font-weight: bold"
        Me.txtLithBatt.Text = "PRIMARY LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
        Me.txtLithBatt.Top = 0.417!
        Me.txtLithBatt.Width = 4.321!
        '
        'txtExplosiveID
        '
        Me.txtExplosiveID.Height = 0.25!
        Me.txtExplosiveID.Left = 2.963!
        Me.txtExplosiveID.Name = "txtExplosiveID"
        Me.txtExplosiveID.Style = "font-size: 14pt; font-weight: bold"
        Me.txtExplosiveID.Text = "ExplosiveID"
        Me.txtExplosiveID.Top = 0.522!
        Me.txtExplosiveID.Width = 1.370083!
        '
        'txtORMD
        '
        Me.txtORMD.Height = 0.1875!
        Me.txtORMD.Left = 2.958333!
        Me.txtORMD.Name = "txtORMD"
        Me.txtORMD.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.txtORMD.Text = "ORM-D AIR"
        Me.txtORMD.Top = 1.92!
        Me.txtORMD.Width = 0.9375!
        '
        'shpORMD
        '
        Me.shpORMD.Height = 0.1875!
        Me.shpORMD.Left = 2.958333!
        Me.shpORMD.Name = "shpORMD"
        Me.shpORMD.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.shpORMD.Top = 1.92!
        Me.shpORMD.Width = 0.9375!
        '
        'txtChemicalID
        '
        Me.txtChemicalID.DataField = "ChemicalID"
        Me.txtChemicalID.Height = 0.1979167!
        Me.txtChemicalID.Left = 3.328!
        Me.txtChemicalID.Name = "txtChemicalID"
        Me.txtChemicalID.Text = "ChemicalID"
        Me.txtChemicalID.Top = 2.285!
        Me.txtChemicalID.Visible = False
        Me.txtChemicalID.Width = 1.0!
        '
        'txtTemplateName
        '
        Me.txtTemplateName.CanGrow = False
        Me.txtTemplateName.Height = 0.308!
        Me.txtTemplateName.Left = 0.0!
        Me.txtTemplateName.Name = "txtTemplateName"
        Me.txtTemplateName.Style = "font-family: Free 3 of 9; font-size: 20pt"
        Me.txtTemplateName.Text = "TemplateName"
        Me.txtTemplateName.Top = 0.0!
        Me.txtTemplateName.Width = 3.038!
        '
        'txtLTDQTY
        '
        Me.txtLTDQTY.Height = 0.313!
        Me.txtLTDQTY.Left = 3.043!
        Me.txtLTDQTY.Name = "txtLTDQTY"
        Me.txtLTDQTY.Style = "font-size: 22pt; font-weight: bold"
        Me.txtLTDQTY.Text = "LTDQTY"
        Me.txtLTDQTY.Top = 0.01!
        Me.txtLTDQTY.Width = 1.27!
        '
        'txtAddText
        '
        Me.txtAddText.CanGrow = False
        Me.txtAddText.Height = 0.3125!
        Me.txtAddText.Left = 1.862645E-09!
        Me.txtAddText.Name = "txtAddText"
        Me.txtAddText.Style = "font-weight: bold"
        Me.txtAddText.Text = "Additional Information"
        Me.txtAddText.Top = 0.42!
        Me.txtAddText.Width = 2.5625!
        '
        'txtShippingName
        '
        Me.txtShippingName.CanGrow = False
        Me.txtShippingName.Height = 1.0!
        Me.txtShippingName.Left = 0.0!
        Me.txtShippingName.Name = "txtShippingName"
        Me.txtShippingName.Style = "font-size: 12pt; font-weight: normal"
        Me.txtShippingName.Text = "ShippingName"
        Me.txtShippingName.Top = 0.765!
        Me.txtShippingName.Width = 3.95!
        '
        'txtUNNum
        '
        Me.txtUNNum.Height = 0.6030002!
        Me.txtUNNum.Left = 0.052!
        Me.txtUNNum.Name = "txtUNNum"
        Me.txtUNNum.Style = "font-size: 44pt; font-weight: bold; ddo-char-set: 0"
        Me.txtUNNum.Text = "UNNum"
        Me.txtUNNum.Top = 1.667!
        Me.txtUNNum.Width = 2.663!
        '
        'txtNoShippingPapers1
        '
        Me.txtNoShippingPapers1.DataField = "NoShippingPapers"
        Me.txtNoShippingPapers1.Height = 0.2!
        Me.txtNoShippingPapers1.Left = 0.0!
        Me.txtNoShippingPapers1.Name = "txtNoShippingPapers1"
        Me.txtNoShippingPapers1.Text = "NoShippingPapers"
        Me.txtNoShippingPapers1.Top = 0.0!
        Me.txtNoShippingPapers1.Visible = False
        Me.txtNoShippingPapers1.Width = 1.0!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'LaserLabel3x5
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Gutter = 0.2!
        Me.PageSettings.Margins.Bottom = 0.2!
        Me.PageSettings.Margins.Left = 0.2!
        Me.PageSettings.Margins.Right = 0.2!
        Me.PageSettings.Margins.Top = 0.2!
        Me.PageSettings.PaperHeight = 3.0!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperName = "Custom paper"
        Me.PageSettings.PaperWidth = 5.0!
        Me.PrintWidth = 4.34375!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
                        "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
                        "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtLithBatt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExplosiveID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtORMD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLTDQTY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoShippingPapers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents txtChemicalID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTemplateName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLTDQTY As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAddText As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtExplosiveID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLithBatt As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUNNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtORMD As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents shpORMD As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txtNoShippingPapers1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
