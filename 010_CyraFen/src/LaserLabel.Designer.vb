<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LaserLabel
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LaserLabel))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtORMD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.shpORMD = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblFromCaption = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblToCaption = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFrom = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtChemicalID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTemplateName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLTDQTY = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddText = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtExplosiveID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLithBatt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUNNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNoShippingPapers1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.txtORMD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFromCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblToCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLTDQTY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExplosiveID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLithBatt, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtORMD, Me.shpORMD, Me.lblFromCaption, Me.lblToCaption, Me.lblFrom, Me.lblTo, Me.txtChemicalID, Me.txtTemplateName, Me.txtLTDQTY, Me.txtAddText, Me.txtShippingName, Me.txtExplosiveID, Me.txtLithBatt, Me.txtUNNum, Me.txtNoShippingPapers1})
        Me.Detail1.Height = 4.09375!
        Me.Detail1.Name = "Detail1"
        '
        'txtORMD
        '
        Me.txtORMD.Height = 0.1875!
        Me.txtORMD.Left = 2.958333!
        Me.txtORMD.Name = "txtORMD"
        Me.txtORMD.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.txtORMD.Text = "ORM-D AIR"
        Me.txtORMD.Top = 1.75!
        Me.txtORMD.Width = 0.9375!
        '
        'shpORMD
        '
        Me.shpORMD.Height = 0.1875!
        Me.shpORMD.Left = 2.958333!
        Me.shpORMD.Name = "shpORMD"
        Me.shpORMD.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.shpORMD.Top = 1.75!
        Me.shpORMD.Width = 0.9375!
        '
        'lblFromCaption
        '
        Me.lblFromCaption.Height = 0.1875!
        Me.lblFromCaption.HyperLink = Nothing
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
        Me.lblToCaption.HyperLink = Nothing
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
        Me.lblFrom.Height = 0.9450002!
        Me.lblFrom.HyperLink = Nothing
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
        Me.lblTo.HyperLink = Nothing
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
        'txtTemplateName
        '
        Me.txtTemplateName.CanGrow = False
        Me.txtTemplateName.Height = 0.1875!
        Me.txtTemplateName.Left = 0.0!
        Me.txtTemplateName.Name = "txtTemplateName"
        Me.txtTemplateName.Style = "font-family: Free 3 of 9; font-size: 20pt"
        Me.txtTemplateName.Text = "TemplateName"
        Me.txtTemplateName.Top = 0.0!
        Me.txtTemplateName.Width = 4.324!
        '
        'txtLTDQTY
        '
        Me.txtLTDQTY.Height = 0.3125!
        Me.txtLTDQTY.Left = 4.393!
        Me.txtLTDQTY.Name = "txtLTDQTY"
        Me.txtLTDQTY.Style = "font-size: 22pt; font-weight: bold"
        Me.txtLTDQTY.Text = "LTDQTY"
        Me.txtLTDQTY.Top = 0.0!
        Me.txtLTDQTY.Width = 1.5!
        '
        'txtAddText
        '
        Me.txtAddText.CanGrow = False
        Me.txtAddText.Height = 0.3125!
        Me.txtAddText.Left = 0.0!
        Me.txtAddText.Name = "txtAddText"
        Me.txtAddText.Style = "font-weight: bold"
        Me.txtAddText.Text = "Additional Information"
        Me.txtAddText.Top = 0.25!
        Me.txtAddText.Width = 3.792!
        '
        'txtShippingName
        '
        Me.txtShippingName.CanGrow = False
        Me.txtShippingName.Height = 1.0!
        Me.txtShippingName.Left = 0.0!
        Me.txtShippingName.Name = "txtShippingName"
        Me.txtShippingName.Style = "font-size: 12pt; font-weight: normal"
        Me.txtShippingName.Text = "ShippingName"
        Me.txtShippingName.Top = 0.625!
        Me.txtShippingName.Width = 5.875!
        '
        'txtExplosiveID
        '
        Me.txtExplosiveID.Height = 0.25!
        Me.txtExplosiveID.Left = 3.843!
        Me.txtExplosiveID.Name = "txtExplosiveID"
        Me.txtExplosiveID.Style = "font-size: 14pt; font-weight: bold"
        Me.txtExplosiveID.Text = "ExplosiveID"
        Me.txtExplosiveID.Top = 0.312!
        Me.txtExplosiveID.Width = 2.02!
        '
        'txtLithBatt
        '
        Me.txtLithBatt.Height = 1.869!
        Me.txtLithBatt.Left = 0.021!
        Me.txtLithBatt.Name = "txtLithBatt"
        Me.txtLithBatt.Style = "font-size: 30pt; font-weight: bold"
        Me.txtLithBatt.Text = "PRIMARY LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
        Me.txtLithBatt.Top = 0.246!
        Me.txtLithBatt.Width = 5.854167!
        '
        'txtUNNum
        '
        Me.txtUNNum.Height = 0.6129999!
        Me.txtUNNum.Left = 0.042!
        Me.txtUNNum.Name = "txtUNNum"
        Me.txtUNNum.Style = "font-size: 44pt; font-weight: bold; ddo-char-set: 0"
        Me.txtUNNum.Text = "UNNum"
        Me.txtUNNum.Top = 1.497!
        Me.txtUNNum.Width = 2.763!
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
        'LaserLabel
        '
        Me.MasterReport = False
        Me.PageSettings.Gutter = 0.2!
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 2.0!
        Me.PageSettings.Margins.Right = 0.25!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.958333!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtORMD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFromCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblToCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLTDQTY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExplosiveID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLithBatt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoShippingPapers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents lblFromCaption As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblToCaption As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblFrom As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTo As GrapeCity.ActiveReports.SectionReportModel.Label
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
