<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class LaserLabel2X4
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    'NOTE: The following procedure is required by the report designer
    'It can be modified using the report designer.  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LaserLabel2X4))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtLithBatt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtExplosiveID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.txtUNNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNoShippingPapers1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.txtLithBatt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExplosiveID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtORMD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFromCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblToCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLTDQTY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddText, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtLithBatt, Me.txtShippingName, Me.txtExplosiveID, Me.txtORMD, Me.shpORMD, Me.lblFromCaption, Me.lblToCaption, Me.lblFrom, Me.lblTo, Me.txtChemicalID, Me.txtTemplateName, Me.txtLTDQTY, Me.txtAddText, Me.txtUNNum, Me.txtNoShippingPapers1})
        Me.Detail1.Height = 3.65!
        Me.Detail1.Name = "Detail1"
        '
        'txtLithBatt
        '
        Me.txtLithBatt.Height = 1.458!
        Me.txtLithBatt.Left = 0.021!
        Me.txtLithBatt.Name = "txtLithBatt"
        Me.txtLithBatt.Style = "font-size: 20pt; font-weight: bold"
        Me.txtLithBatt.Text = "PRIMARY LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
        Me.txtLithBatt.Top = 0.247!
        Me.txtLithBatt.Width = 3.948!
        '
        'txtShippingName
        '
        Me.txtShippingName.CanGrow = False
        Me.txtShippingName.Height = 1.0!
        Me.txtShippingName.Left = 0.0!
        Me.txtShippingName.Name = "txtShippingName"
        Me.txtShippingName.Style = "font-size: 12pt; font-weight: normal"
        Me.txtShippingName.Text = "ShippingName"
        Me.txtShippingName.Top = 0.595!
        Me.txtShippingName.Width = 3.78!
        '
        'txtExplosiveID
        '
        Me.txtExplosiveID.Height = 0.25!
        Me.txtExplosiveID.Left = 2.573!
        Me.txtExplosiveID.Name = "txtExplosiveID"
        Me.txtExplosiveID.Style = "font-size: 14pt; font-weight: bold"
        Me.txtExplosiveID.Text = "ExplosiveID"
        Me.txtExplosiveID.Top = 0.352!
        Me.txtExplosiveID.Width = 1.370083!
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
        Me.shpORMD.Left = 2.958!
        Me.shpORMD.Name = "shpORMD"
        Me.shpORMD.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.shpORMD.Top = 1.37!
        Me.shpORMD.Width = 0.9375!
        '
        'lblFromCaption
        '
        Me.lblFromCaption.Height = 0.1875!
        Me.lblFromCaption.HyperLink = ""
        Me.lblFromCaption.Left = 0.021!
        Me.lblFromCaption.Name = "lblFromCaption"
        Me.lblFromCaption.Style = "font-family: Courier New; font-size: 12pt; text-align: left; ddo-char-set: 0"
        Me.lblFromCaption.Text = "From"
        Me.lblFromCaption.Top = 2.016!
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
        Me.lblToCaption.Top = 2.854!
        Me.lblToCaption.Width = 0.5!
        '
        'lblFrom
        '
        Me.lblFrom.DataField = "NewCompany"
        Me.lblFrom.Height = 0.8245831!
        Me.lblFrom.HyperLink = ""
        Me.lblFrom.Left = 0.5001667!
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Style = "font-size: 10pt; text-align: left"
        Me.lblFrom.Text = "From"
        Me.lblFrom.Top = 2.026417!
        Me.lblFrom.Width = 3.46875!
        '
        'lblTo
        '
        Me.lblTo.DataField = "NewCustomer"
        Me.lblTo.Height = 0.7770002!
        Me.lblTo.HyperLink = ""
        Me.lblTo.Left = 0.5!
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Style = "font-size: 10pt; text-align: left"
        Me.lblTo.Text = "To"
        Me.lblTo.Top = 2.854!
        Me.lblTo.Width = 3.46875!
        '
        'txtChemicalID
        '
        Me.txtChemicalID.DataField = "ChemicalID"
        Me.txtChemicalID.Height = 0.1979167!
        Me.txtChemicalID.Left = 2.937667!
        Me.txtChemicalID.Name = "txtChemicalID"
        Me.txtChemicalID.Text = "ChemicalID"
        Me.txtChemicalID.Top = 3.35975!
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
        Me.txtTemplateName.Width = 2.558!
        '
        'txtLTDQTY
        '
        Me.txtLTDQTY.Height = 0.313!
        Me.txtLTDQTY.Left = 2.573!
        Me.txtLTDQTY.Name = "txtLTDQTY"
        Me.txtLTDQTY.Style = "font-size: 22pt; font-weight: bold"
        Me.txtLTDQTY.Text = "LTDQTY"
        Me.txtLTDQTY.Top = 0.01!
        Me.txtLTDQTY.Width = 1.390083!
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
        Me.txtAddText.Width = 2.5625!
        '
        'txtUNNum
        '
        Me.txtUNNum.Height = 0.603!
        Me.txtUNNum.Left = 0.052!
        Me.txtUNNum.Name = "txtUNNum"
        Me.txtUNNum.Style = "font-size: 44pt; font-weight: bold; ddo-char-set: 0"
        Me.txtUNNum.Text = "UNNum"
        Me.txtUNNum.Top = 1.077!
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
        'LaserLabel2X4
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Gutter = 0.2!
        Me.PageSettings.Margins.Bottom = 0.1!
        Me.PageSettings.Margins.Left = 0.2!
        Me.PageSettings.Margins.Right = 0.2!
        Me.PageSettings.Margins.Top = 0.1!
        Me.PageSettings.PaperHeight = 4.0!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperName = "Custom paper"
        Me.PageSettings.PaperWidth = 4.0!
        Me.PrintWidth = 4.0!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-s" & _
            "ize: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: itali" & _
            "c", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtLithBatt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExplosiveID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtORMD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFromCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblToCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLTDQTY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoShippingPapers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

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
