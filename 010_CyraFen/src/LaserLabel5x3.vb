Imports CommonSystem

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class LaserLabel5x3
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Both must be set by the caller before the report runs.
    ''' </summary>
    Public Sys As clsSystem
    ''' <summary>
    ''' ChemicalID selects the PrintPaperWork rows in ReportStart, and Sys supplies the objCommonDB
    ''' that runs both that query and the per-row query in Detail1_Format.
    ''' </summary>
    Public ChemicalID As Long

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The report holds no resources of its own, so the disposing branch is empty and all cleanup
    ''' is left to the base class.
    ''' </summary>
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LaserLabel5x3))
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
        Me.Detail1.Height = 4.5625!
        Me.Detail1.Name = "Detail1"
        '
        'txtLithBatt
        '
        Me.txtLithBatt.Height = 3.468!
        Me.txtLithBatt.Left = 0.021!
        Me.txtLithBatt.Name = "txtLithBatt"
        Me.txtLithBatt.Style = "font-size: 24pt; font-weight: bold"
        Me.txtLithBatt.Text = "PRIMARY LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
        Me.txtLithBatt.Top = 1.087!
        Me.txtLithBatt.Width = 2.511!
        '
        'txtExplosiveID
        '
        Me.txtExplosiveID.Height = 0.25!
        Me.txtExplosiveID.Left = 0.0!
        Me.txtExplosiveID.Name = "txtExplosiveID"
        Me.txtExplosiveID.Style = "font-size: 14pt; font-weight: bold"
        Me.txtExplosiveID.Text = "ExplosiveID"
        Me.txtExplosiveID.Top = 0.814!
        Me.txtExplosiveID.Width = 1.370083!
        '
        'txtORMD
        '
        Me.txtORMD.Height = 0.1875!
        Me.txtORMD.Left = 1.57!
        Me.txtORMD.Name = "txtORMD"
        Me.txtORMD.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.txtORMD.Text = "ORM-D AIR"
        Me.txtORMD.Top = 0.389!
        Me.txtORMD.Width = 0.9375!
        '
        'shpORMD
        '
        Me.shpORMD.Height = 0.1875!
        Me.shpORMD.Left = 1.56!
        Me.shpORMD.Name = "shpORMD"
        Me.shpORMD.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.shpORMD.Top = 0.389!
        Me.shpORMD.Width = 0.9375!
        '
        'txtChemicalID
        '
        Me.txtChemicalID.DataField = "ChemicalID"
        Me.txtChemicalID.Height = 0.1979167!
        Me.txtChemicalID.Left = 1.439!
        Me.txtChemicalID.Name = "txtChemicalID"
        Me.txtChemicalID.Text = "ChemicalID"
        Me.txtChemicalID.Top = 0.712!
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
        Me.txtTemplateName.Width = 2.538!
        '
        'txtLTDQTY
        '
        Me.txtLTDQTY.Height = 0.313!
        Me.txtLTDQTY.Left = 0.0!
        Me.txtLTDQTY.Name = "txtLTDQTY"
        Me.txtLTDQTY.Style = "font-size: 22pt; font-weight: bold"
        Me.txtLTDQTY.Text = "LTDQTY"
        Me.txtLTDQTY.Top = 0.375!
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
        Me.txtAddText.Top = 1.1!
        Me.txtAddText.Width = 2.5625!
        '
        'txtShippingName
        '
        Me.txtShippingName.CanGrow = False
        Me.txtShippingName.Height = 2.760001!
        Me.txtShippingName.Left = 0.0!
        Me.txtShippingName.Name = "txtShippingName"
        Me.txtShippingName.Style = "font-size: 12pt; font-weight: normal"
        Me.txtShippingName.Text = "ShippingName"
        Me.txtShippingName.Top = 1.445!
        Me.txtShippingName.Width = 2.528!
        '
        'txtUNNum
        '
        Me.txtUNNum.Height = 0.6030002!
        Me.txtUNNum.Left = 0.0!
        Me.txtUNNum.Name = "txtUNNum"
        Me.txtUNNum.Style = "font-size: 44pt; font-weight: bold; ddo-char-set: 0"
        Me.txtUNNum.Text = "UNNum"
        Me.txtUNNum.Top = 3.963!
        Me.txtUNNum.Width = 2.523!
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
        'LaserLabel5x3
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Gutter = 0.1!
        Me.PageSettings.Margins.Bottom = 0.1!
        Me.PageSettings.Margins.Left = 0.1!
        Me.PageSettings.Margins.Right = 0.1!
        Me.PageSettings.Margins.Top = 0.1!
        Me.PageSettings.PaperHeight = 5.0!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperName = "Custom paper"
        Me.PageSettings.PaperWidth = 3.0!
        Me.PrintWidth = 2.53125!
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
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Detail1 is 4.5625 inches tall, and the 5-inch paper less its 0.1-inch top and bottom margins
    ''' leaves 4.8 inches. Only one detail record fits on each label.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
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
    ''' <summary>
    ''' This is bound to NoShippingPapers and hidden. Its value is read only as the flag that gates
    ''' the lithium text in Detail1_Format.
    ''' </summary>
    Private WithEvents txtNoShippingPapers1 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Runs once before any rows are read. DataMember must equal the table name passed to
    ''' OpenDataSet, so that the Detail section gets one Format call per row of that table.
    ''' </summary>
    Private Sub LaserLabel_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim ds As DataSet = Nothing
        Dim strSQL As String

        ' ChemicalID is a Long, so the concatenated text is a plain number; for example, 42 gives
        ' "... WHERE ChemicalID = 42".
        strSQL = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & ChemicalID
        ' If the dataset fails to open, no data source is set.
        If Sys.objCommonDB.OpenDataSet(strSQL, ds, "LaserAirBillData") Then
            ds.DataSetName = "LaserAirBill"
            Me.DataSource = ds
            Me.DataMember = "LaserAirBillData"
        End If
    End Sub

    ''' <summary>
    ''' For each bound row, the row is fetched again as an Arrayset and the text and visibility of
    ''' the label controls are set from its fields. If the query fails or finds nothing, the unbound
    ''' controls keep whatever they held for the previous row, or their designer defaults.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim ar As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String

        ' The row is read again by the ChemicalID held in the hidden bound txtChemicalID, so that
        ' control must keep its DataField.
        strSQL = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & NC(txtChemicalID.Value)
        If Sys.objCommonDB.OpenArraySet(strSQL, ar) Then
            If Not ar.IsEmptySet Then
                ' The asterisks are the Code 39 start and stop characters that the 3 of 9 font
                ' needs to make a readable barcode.
                txtTemplateName.Text = "*" & ar.DefField("CustomerID").Value & "*"
                ' The barcode is shown only for RegType 1 rows.
                txtTemplateName.Visible = ar.DefField("RegType").Value = 1
                txtLTDQTY.Text = ar.DefField("LTDQTY").Value
                ' Shown here and hidden again by the limited-quantity rule below or by the final
                ' override.
                txtLTDQTY.Visible = True
                txtExplosiveID.Text = ar.DefField("ExplosiveID").Value
                ' Cleared first so a row that meets none of the cases below prints no additional
                ' text.
                txtAddText.Text = ""
                txtAddText.Visible = True
                ' The 173.4 text takes priority over 173.13 and the inhalation hazard.
                If ar.DefField("RegType").Value = 1 And ar.DefField("SHIP1732").Value <> 0 Then
                    txtAddText.Text = "This Package conforms to 49 CFR 173.4"
                ElseIf ar.DefField("RegType").Value = 1 And ar.DefField("SHIP17313").Value <> 0 Then
                    txtAddText.Text = "This Package conforms to 49 CFR 173.13"
                ElseIf UCase(ar.DefField("HazardZone").Value) <> "NO ZONE" And UCase(ar.DefField("HazardZone").Value) <> "" And
                (ar.DefField("RegType").Value = 2 Or ar.DefField("RegType").Value = 3) Or ar.DefField("RegType").Value <> 2 And
                (ar.DefField("UNNum").Value = "UN1005" Or ar.DefField("UNNum").Value = "UN3318") Then
                    ' And binds tighter than Or, so the test reads as (zone set and RegType 2 or
                    ' 3) or (RegType not 2 and UN1005 or UN3318). For example, RegType 1 with
                    ' UN3318 and a zone of "NO ZONE" still gets this text.
                    txtAddText.Text = "Inhalation Hazard"
                End If

                ' Four alternatives hide the limited-quantity mark: IMO or RegType 2 with "LTD
                ' QTY"; the ID-label flag with RegType 1, "LTD QTY" and an exception other than
                ' 173.309; NoShippingPapers; or EXPECTED.
                If (ar.DefField("RegulationSet").Value = "IMO" Or ar.DefField("RegType").Value = 2) And ar.DefField("LTDQTY").Value = "LTD QTY" Or
                CBool(NC(ar.DefField("USEIDLABELLTDQTY").Value)) And ar.DefField("RegType").Value = 1 And ar.DefField("LTDQTY").Value = "LTD QTY" And ar.DefField("Exceptions").Value <> "173.309" Or
                CBool(NC(ar.DefField("NoShippingPapers").Value)) Or CBool(NC(ar.DefField("EXPECTED").Value)) Then
                    txtLTDQTY.Visible = False
                End If

                ' The shipping name is hidden for 173.4 rows (SHIP1732) and for expected rows. The
                ' text is still built below.
                txtShippingName.Visible = ar.DefField("SHIP1732").Value = 0 And ar.DefField("EXPECTED").Value = 0
                txtShippingName.Text = ar.DefField("UPSName").Value
                ' For example, UPSName "X", AddBasic "Y", RegType 2, UseGrossWeight 0 and
                ' QtyAndUnits "5 L" build "X, Y, Net Qty 5 L". A blank or all-space AddBasic adds
                ' nothing.
                If Len(Trim(ar.DefField("AddBasic").Value)) > 0 Then
                    txtShippingName.Text = txtShippingName.Text & ", " & ar.DefField("AddBasic").Value
                End If
                If ar.DefField("RegType").Value = 2 Or ar.DefField("UseBoxNetQty").Value <> 0 Then
                    txtShippingName.Text = txtShippingName.Text & ", " & IIf(ar.DefField("UseGrossWeight").Value = 0, "Net Qty ", "") & ar.DefField("QtyAndUnits").Value
                End If

                ' This is removed after AddBasic and the quantity are joined, wherever the phrase
                ' ends up.
                txtShippingName.Text = Replace(txtShippingName.Text, ", (Suspected category A infectious substance)", "")
                ' Clearing this here stops the designer's default lithium text, or the previous
                ' row's text, from printing when no case below applies.
                txtLithBatt.Text = ""
                ' Lithium markings print only when the bound NoShippingPapers value is set.
                If NC(txtNoShippingPapers1.Value) Then
                    If ar.DefField("RegType").Value <> 2 Or
                    ((ar.DefField("RegType").Value = 2) And (ar.DefField("Country").Value = "USA" Or ar.DefField("CompanyCountry").Value = "USA")) Then
                        ' LithiumSize 2 gets the aircraft-and-vessel wording whatever the UN
                        ' number or weight.
                        If ar.DefField("LithiumSize").Value = 2 Then
                            txtLithBatt.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD AIRCRAFT AND VESSEL"
                        ElseIf ar.DefField("LithiumSize").Value = 1 And ar.DefField("LithiumPosition").Value = 1 Then
                            ' Pounds are turned into kilograms by 0.4536 before the test against
                            ' 5. So 12 lbs (5.44) qualifies, while 11 lbs (4.99) needs UN3090 or
                            ' UN3480 to qualify.
                            If (ar.DefField("UNNum").Value = "UN3090" Or ar.DefField("UNNum").Value = "UN3480") Or
                                ar.DefField("NetWeight").Value * IIf(ar.DefField("NetWeightType").Value = "lbs", 0.4536, 1) > 5 Then
                                ' LithiumType 1 selects the metal wording; any other value selects
                                ' the primary wording.
                                If (ar.DefField("LithiumType").Value = 1) Then
                                    txtLithBatt.Text = "LITHIUM METAL BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                Else
                                    txtLithBatt.Text = "PRIMARY LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                End If
                            End If
                        End If
                    End If
                End If

                ' The text is always set, even when the line below hides it.
                txtUNNum.Text = ar.DefField("UNNum").Value
                ' UN3373 is always shown here, though the block below can still hide it.
                txtUNNum.Visible = (UCase(ar.DefField("UNNum").Value) <> "NONE" And ar.DefField("SHIP1732").Value = False And ar.DefField("EXPECTED").Value = 0) Or UCase(ar.DefField("UNNum").Value) = "UN3373"

                ' Both are hidden first and shown again only by a matching ORM-D case.
                shpORMD.Visible = False
                txtORMD.Visible = False
                ' UNNum is compared without regard to case. ModeNum 5 or 6 needs RegType 1 for
                ' "ORM-D", while ModeNum 7 or 2 gives "ORM-D AIR" for any RegType.
                If UCase(ar.DefField("UNNum").Value) = "NONE" And (ar.DefField("ModeNum").Value = 5 Or ar.DefField("ModeNum").Value = 6) And ar.DefField("RegType").Value = 1 Then
                    shpORMD.Visible = True
                    txtORMD.Visible = True
                    txtORMD.Text = "ORM-D"
                ElseIf UCase(ar.DefField("UNNum").Value) = "NONE" And (ar.DefField("ModeNum").Value = 7 Or ar.DefField("ModeNum").Value = 2) Then
                    shpORMD.Visible = True
                    txtORMD.Visible = True
                    txtORMD.Text = "ORM-D AIR"
                End If

                ' This runs after every other visibility rule, so it overrides them and leaves
                ' only the explosive ID shown.
                If ar.DefField("NoShippingPapers").Value <> 0 Or (ar.DefField("RegType").Value = 3 And ar.DefField("LTDQTY").Value = "LTD QTY") Then
                    txtAddText.Visible = False
                    txtLTDQTY.Visible = False
                    ' Outside this block the explosive ID keeps its designer visibility; here it
                    ' is shown.
                    txtExplosiveID.Visible = True
                    txtShippingName.Visible = False
                    txtUNNum.Visible = False
                    shpORMD.Visible = False
                End If
            End If
        End If
    End Sub

End Class
