Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Partial Public Class UPSEndOfDay950
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " ActiveReports Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UPSEndOfDay950))
        Dim XmlDataSource1 As GrapeCity.ActiveReports.Data.XMLDataSource = New GrapeCity.ActiveReports.Data.XMLDataSource()
        Me.Section7 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLabels = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExShipperName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPackingInstructions = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGround = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt3Day = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt2Day = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNextDay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtIATA35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtIATA12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line16Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line54 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line55 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtCargoCFR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargoIATA = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtEmergencyNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtIATANextDay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line77 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Text28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotPackages = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2Section4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6Section4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7Section4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9Section4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10Section4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11Section4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12Section4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13Section4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3Section4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotGround = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotNextDay = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTot3Day = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTot2Day = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotIATA12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotIATA35 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotCargoCFR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotCargoIATA = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotIATANextDay = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Box1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Text1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtShipperName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line53 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line76 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Text22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtPageNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMaxPages = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.grpHeader_ShipmentID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Line2Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpFooter_ShipmentID = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpHeader_OverPackID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.grpFooter_OverPackID = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtOverPackID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNumOverPacks = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line38 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line39 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line40 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line41 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line42 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line43 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line44 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line45 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line46 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line47 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line48 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line49 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line50 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line52 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line58 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line59 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line80 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpHeader_QValue = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.grpFooter_QValue = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line30 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line31 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line32 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line34 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line35 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line36 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line37 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line51 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line56 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line57 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtQValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtQRegType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQRequired = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQOverPackType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQPackageID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line79 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpHeader_PackageID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.grpFooter_PackageID = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtOverPackType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line60 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line61 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line62 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line63 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line64 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line65 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line66 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line67 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line68 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line69 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line70 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line71 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line72 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line73 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line74 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line75 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtShipmentCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line78 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPackingInstructions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGround, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt3Day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt2Day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIATA35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIATA12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargoCFR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargoIATA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIATANextDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotPackages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotGround, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotNextDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTot3Day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTot2Day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotIATA12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotIATA35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotCargoCFR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotCargoIATA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotIATANextDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipperName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumOverPacks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQRegType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQOverPackType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQPackageID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipmentCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Section7
        '
        Me.Section7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Section7.ColumnSpacing = 0.0!
        Me.Section7.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtName, Me.txtLabels, Me.txtFedExShipperName, Me.txtShippingName, Me.txtPackingInstructions, Me.txtGround, Me.txt3Day, Me.txt2Day, Me.txtNextDay, Me.Field8, Me.Field11, Me.Line2Section7, Me.Line6Section7, Me.Line7Section7, Me.Line9Section7, Me.Line10Section7, Me.Line11Section7, Me.Line12Section7, Me.Line13Section7, Me.Line3Section7, Me.Line17, Me.Line18, Me.Line14Section7, Me.Line15Section7, Me.txtIATA35, Me.txtIATA12, Me.Line16Section7, Me.Line54, Me.Line55, Me.txtCargoCFR, Me.txtCargoIATA, Me.txtEmergencyNum, Me.txtIATANextDay, Me.Line77})
        Me.Section7.Height = 0.2083333!
        Me.Section7.KeepTogether = True
        Me.Section7.Name = "Section7"
        '
        'txtName
        '
        Me.txtName.DataField = "Name"
        Me.txtName.Height = 0.125!
        Me.txtName.Left = 7.8125!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-size: 8pt; text-align: left"
        Me.txtName.Text = "Name"
        Me.txtName.Top = 0.02083333!
        Me.txtName.Width = 0.8125!
        '
        'txtLabels
        '
        Me.txtLabels.Height = 0.15625!
        Me.txtLabels.Left = 2.822917!
        Me.txtLabels.Name = "txtLabels"
        Me.txtLabels.Style = "font-size: 8pt; text-align: left"
        Me.txtLabels.Text = "Labels"
        Me.txtLabels.Top = 0.02083333!
        Me.txtLabels.Width = 1.270833!
        '
        'txtFedExShipperName
        '
        Me.txtFedExShipperName.DataField = "FedExShipperName"
        Me.txtFedExShipperName.Height = 0.1875!
        Me.txtFedExShipperName.Left = 9.375!
        Me.txtFedExShipperName.Name = "txtFedExShipperName"
        Me.txtFedExShipperName.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName.Text = "FedExShipperName"
        Me.txtFedExShipperName.Top = 0.0!
        Me.txtFedExShipperName.Width = 1.0625!
        '
        'txtShippingName
        '
        Me.txtShippingName.Height = 0.1875!
        Me.txtShippingName.Left = 0.0625!
        Me.txtShippingName.Name = "txtShippingName"
        Me.txtShippingName.Style = "font-size: 8pt; text-align: left"
        Me.txtShippingName.Text = "ShippingName"
        Me.txtShippingName.Top = 0.0!
        Me.txtShippingName.Width = 2.1875!
        '
        'txtPackingInstructions
        '
        Me.txtPackingInstructions.Height = 0.125!
        Me.txtPackingInstructions.Left = 8.6875!
        Me.txtPackingInstructions.Name = "txtPackingInstructions"
        Me.txtPackingInstructions.Style = "font-size: 8pt; text-align: left"
        Me.txtPackingInstructions.Text = Nothing
        Me.txtPackingInstructions.Top = 0.03125!
        Me.txtPackingInstructions.Width = 0.625!
        '
        'txtGround
        '
        Me.txtGround.Height = 0.1763889!
        Me.txtGround.HyperLink = ""
        Me.txtGround.Left = 4.239583!
        Me.txtGround.Name = "txtGround"
        Me.txtGround.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.txtGround.Text = "X "
        Me.txtGround.Top = 0.02083333!
        Me.txtGround.Width = 0.1208333!
        '
        'txt3Day
        '
        Me.txt3Day.Height = 0.1694444!
        Me.txt3Day.HyperLink = ""
        Me.txt3Day.Left = 4.583333!
        Me.txt3Day.Name = "txt3Day"
        Me.txt3Day.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.txt3Day.Text = "X "
        Me.txt3Day.Top = 0.02083333!
        Me.txt3Day.Width = 0.1208333!
        '
        'txt2Day
        '
        Me.txt2Day.Height = 0.1694444!
        Me.txt2Day.HyperLink = ""
        Me.txt2Day.Left = 4.9375!
        Me.txt2Day.Name = "txt2Day"
        Me.txt2Day.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.txt2Day.Text = "X "
        Me.txt2Day.Top = 0.02083333!
        Me.txt2Day.Width = 0.1208333!
        '
        'txtNextDay
        '
        Me.txtNextDay.Height = 0.1694444!
        Me.txtNextDay.HyperLink = ""
        Me.txtNextDay.Left = 5.302083!
        Me.txtNextDay.Name = "txtNextDay"
        Me.txtNextDay.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.txtNextDay.Text = "X "
        Me.txtNextDay.Top = 0.02083333!
        Me.txtNextDay.Width = 0.1208333!
        '
        'Field8
        '
        Me.Field8.DataField = "QtyAndUnits"
        Me.Field8.Height = 0.1458333!
        Me.Field8.Left = 2.333333!
        Me.Field8.Name = "Field8"
        Me.Field8.Style = "font-size: 8pt; text-align: left"
        Me.Field8.Text = "QtyUnits"
        Me.Field8.Top = 0.02083333!
        Me.Field8.Width = 0.34375!
        '
        'Field11
        '
        Me.Field11.DataField = "ChemicalID"
        Me.Field11.Height = 0.1875!
        Me.Field11.Left = 7.416667!
        Me.Field11.Name = "Field11"
        Me.Field11.Style = "font-size: 8pt; text-align: left"
        Me.Field11.Text = "ChemicalID"
        Me.Field11.Top = 0.02083333!
        Me.Field11.Width = 0.3645833!
        '
        'Line2Section7
        '
        Me.Line2Section7.AnchorBottom = True
        Me.Line2Section7.Height = 0.1875!
        Me.Line2Section7.Left = 2.27!
        Me.Line2Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2Section7.LineWeight = 1.0!
        Me.Line2Section7.Name = "Line2Section7"
        Me.Line2Section7.Top = 0.0!
        Me.Line2Section7.Width = 0.0!
        Me.Line2Section7.X1 = 2.27!
        Me.Line2Section7.X2 = 2.27!
        Me.Line2Section7.Y1 = 0.0!
        Me.Line2Section7.Y2 = 0.1875!
        '
        'Line6Section7
        '
        Me.Line6Section7.AnchorBottom = True
        Me.Line6Section7.Height = 0.1875!
        Me.Line6Section7.Left = 2.77!
        Me.Line6Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line6Section7.LineWeight = 1.0!
        Me.Line6Section7.Name = "Line6Section7"
        Me.Line6Section7.Top = 0.0!
        Me.Line6Section7.Width = 0.0!
        Me.Line6Section7.X1 = 2.77!
        Me.Line6Section7.X2 = 2.77!
        Me.Line6Section7.Y1 = 0.0!
        Me.Line6Section7.Y2 = 0.1875!
        '
        'Line7Section7
        '
        Me.Line7Section7.AnchorBottom = True
        Me.Line7Section7.Height = 0.1875!
        Me.Line7Section7.Left = 4.13!
        Me.Line7Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line7Section7.LineWeight = 1.0!
        Me.Line7Section7.Name = "Line7Section7"
        Me.Line7Section7.Top = 0.0!
        Me.Line7Section7.Width = 0.0!
        Me.Line7Section7.X1 = 4.13!
        Me.Line7Section7.X2 = 4.13!
        Me.Line7Section7.Y1 = 0.0!
        Me.Line7Section7.Y2 = 0.1875!
        '
        'Line9Section7
        '
        Me.Line9Section7.AnchorBottom = True
        Me.Line9Section7.Height = 0.1875!
        Me.Line9Section7.Left = 4.49!
        Me.Line9Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line9Section7.LineWeight = 1.0!
        Me.Line9Section7.Name = "Line9Section7"
        Me.Line9Section7.Top = 0.0!
        Me.Line9Section7.Width = 0.0!
        Me.Line9Section7.X1 = 4.49!
        Me.Line9Section7.X2 = 4.49!
        Me.Line9Section7.Y1 = 0.0!
        Me.Line9Section7.Y2 = 0.1875!
        '
        'Line10Section7
        '
        Me.Line10Section7.AnchorBottom = True
        Me.Line10Section7.Height = 0.1875!
        Me.Line10Section7.Left = 4.8!
        Me.Line10Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line10Section7.LineWeight = 1.0!
        Me.Line10Section7.Name = "Line10Section7"
        Me.Line10Section7.Top = 0.0!
        Me.Line10Section7.Width = 0.0!
        Me.Line10Section7.X1 = 4.8!
        Me.Line10Section7.X2 = 4.8!
        Me.Line10Section7.Y1 = 0.0!
        Me.Line10Section7.Y2 = 0.1875!
        '
        'Line11Section7
        '
        Me.Line11Section7.AnchorBottom = True
        Me.Line11Section7.Height = 0.1875!
        Me.Line11Section7.Left = 5.19!
        Me.Line11Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line11Section7.LineWeight = 1.0!
        Me.Line11Section7.Name = "Line11Section7"
        Me.Line11Section7.Top = 0.0!
        Me.Line11Section7.Width = 0.0!
        Me.Line11Section7.X1 = 5.19!
        Me.Line11Section7.X2 = 5.19!
        Me.Line11Section7.Y1 = 0.0!
        Me.Line11Section7.Y2 = 0.1875!
        '
        'Line12Section7
        '
        Me.Line12Section7.AnchorBottom = True
        Me.Line12Section7.Height = 0.2!
        Me.Line12Section7.Left = 6.29!
        Me.Line12Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line12Section7.LineWeight = 1.0!
        Me.Line12Section7.Name = "Line12Section7"
        Me.Line12Section7.Top = 0.0!
        Me.Line12Section7.Width = 0.0!
        Me.Line12Section7.X1 = 6.29!
        Me.Line12Section7.X2 = 6.29!
        Me.Line12Section7.Y1 = 0.0!
        Me.Line12Section7.Y2 = 0.2!
        '
        'Line13Section7
        '
        Me.Line13Section7.AnchorBottom = True
        Me.Line13Section7.Height = 0.2!
        Me.Line13Section7.Left = 7.82!
        Me.Line13Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line13Section7.LineWeight = 1.0!
        Me.Line13Section7.Name = "Line13Section7"
        Me.Line13Section7.Top = 0.0!
        Me.Line13Section7.Width = 0.0!
        Me.Line13Section7.X1 = 7.82!
        Me.Line13Section7.X2 = 7.82!
        Me.Line13Section7.Y1 = 0.0!
        Me.Line13Section7.Y2 = 0.2!
        '
        'Line3Section7
        '
        Me.Line3Section7.AnchorBottom = True
        Me.Line3Section7.Height = 0.2!
        Me.Line3Section7.Left = 8.647916!
        Me.Line3Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3Section7.LineWeight = 1.0!
        Me.Line3Section7.Name = "Line3Section7"
        Me.Line3Section7.Top = 0.0!
        Me.Line3Section7.Width = 0.0!
        Me.Line3Section7.X1 = 8.647916!
        Me.Line3Section7.X2 = 8.647916!
        Me.Line3Section7.Y1 = 0.0!
        Me.Line3Section7.Y2 = 0.2!
        '
        'Line17
        '
        Me.Line17.AnchorBottom = True
        Me.Line17.Height = 0.2!
        Me.Line17.Left = 0.006944418!
        Me.Line17.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0.0!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 0.006944418!
        Me.Line17.X2 = 0.006944418!
        Me.Line17.Y1 = 0.0!
        Me.Line17.Y2 = 0.2!
        '
        'Line18
        '
        Me.Line18.AnchorBottom = True
        Me.Line18.Height = 0.2!
        Me.Line18.Left = 10.49652!
        Me.Line18.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.0!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 10.49652!
        Me.Line18.X2 = 10.49652!
        Me.Line18.Y1 = 0.0!
        Me.Line18.Y2 = 0.2!
        '
        'Line14Section7
        '
        Me.Line14Section7.AnchorBottom = True
        Me.Line14Section7.Height = 0.1875!
        Me.Line14Section7.Left = 5.56!
        Me.Line14Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line14Section7.LineWeight = 1.0!
        Me.Line14Section7.Name = "Line14Section7"
        Me.Line14Section7.Top = 0.0!
        Me.Line14Section7.Width = 0.0!
        Me.Line14Section7.X1 = 5.56!
        Me.Line14Section7.X2 = 5.56!
        Me.Line14Section7.Y1 = 0.0!
        Me.Line14Section7.Y2 = 0.1875!
        '
        'Line15Section7
        '
        Me.Line15Section7.AnchorBottom = True
        Me.Line15Section7.Height = 0.1875!
        Me.Line15Section7.Left = 5.9!
        Me.Line15Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line15Section7.LineWeight = 1.0!
        Me.Line15Section7.Name = "Line15Section7"
        Me.Line15Section7.Top = 0.0!
        Me.Line15Section7.Width = 0.0!
        Me.Line15Section7.X1 = 5.9!
        Me.Line15Section7.X2 = 5.9!
        Me.Line15Section7.Y1 = 0.0!
        Me.Line15Section7.Y2 = 0.1875!
        '
        'txtIATA35
        '
        Me.txtIATA35.Height = 0.1875!
        Me.txtIATA35.HyperLink = ""
        Me.txtIATA35.Left = 5.666667!
        Me.txtIATA35.Name = "txtIATA35"
        Me.txtIATA35.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.txtIATA35.Text = "X "
        Me.txtIATA35.Top = 0.01041667!
        Me.txtIATA35.Width = 0.125!
        '
        'txtIATA12
        '
        Me.txtIATA12.Height = 0.1694444!
        Me.txtIATA12.HyperLink = ""
        Me.txtIATA12.Left = 6.041667!
        Me.txtIATA12.Name = "txtIATA12"
        Me.txtIATA12.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.txtIATA12.Text = "X "
        Me.txtIATA12.Top = 0.01041667!
        Me.txtIATA12.Width = 0.1208333!
        '
        'Line16Section7
        '
        Me.Line16Section7.AnchorBottom = True
        Me.Line16Section7.Height = 0.25!
        Me.Line16Section7.Left = 9.348334!
        Me.Line16Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line16Section7.LineWeight = 1.0!
        Me.Line16Section7.Name = "Line16Section7"
        Me.Line16Section7.Top = 0.0!
        Me.Line16Section7.Width = 0.0!
        Me.Line16Section7.X1 = 9.348334!
        Me.Line16Section7.X2 = 9.348334!
        Me.Line16Section7.Y1 = 0.0!
        Me.Line16Section7.Y2 = 0.25!
        '
        'Line54
        '
        Me.Line54.AnchorBottom = True
        Me.Line54.Height = 0.2!
        Me.Line54.Left = 7.03!
        Me.Line54.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line54.LineWeight = 1.0!
        Me.Line54.Name = "Line54"
        Me.Line54.Top = 0.0!
        Me.Line54.Width = 0.0!
        Me.Line54.X1 = 7.03!
        Me.Line54.X2 = 7.03!
        Me.Line54.Y1 = 0.0!
        Me.Line54.Y2 = 0.2!
        '
        'Line55
        '
        Me.Line55.AnchorBottom = True
        Me.Line55.Height = 0.2!
        Me.Line55.Left = 7.39!
        Me.Line55.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line55.LineWeight = 1.0!
        Me.Line55.Name = "Line55"
        Me.Line55.Top = 0.0!
        Me.Line55.Width = 0.0!
        Me.Line55.X1 = 7.39!
        Me.Line55.X2 = 7.39!
        Me.Line55.Y1 = 0.0!
        Me.Line55.Y2 = 0.2!
        '
        'txtCargoCFR
        '
        Me.txtCargoCFR.Height = 0.1694444!
        Me.txtCargoCFR.HyperLink = ""
        Me.txtCargoCFR.Left = 6.791667!
        Me.txtCargoCFR.Name = "txtCargoCFR"
        Me.txtCargoCFR.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.txtCargoCFR.Text = "X "
        Me.txtCargoCFR.Top = 0.01041667!
        Me.txtCargoCFR.Width = 0.1208333!
        '
        'txtCargoIATA
        '
        Me.txtCargoIATA.Height = 0.1694444!
        Me.txtCargoIATA.HyperLink = ""
        Me.txtCargoIATA.Left = 7.125!
        Me.txtCargoIATA.Name = "txtCargoIATA"
        Me.txtCargoIATA.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.txtCargoIATA.Text = "X "
        Me.txtCargoIATA.Top = 0.02083333!
        Me.txtCargoIATA.Width = 0.1208333!
        '
        'txtEmergencyNum
        '
        Me.txtEmergencyNum.DataField = "EmergencyNum"
        Me.txtEmergencyNum.Height = 0.1875!
        Me.txtEmergencyNum.Left = 9.375!
        Me.txtEmergencyNum.Name = "txtEmergencyNum"
        Me.txtEmergencyNum.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum.Text = "EmergencyNum2"
        Me.txtEmergencyNum.Top = 0.01041667!
        Me.txtEmergencyNum.Visible = False
        Me.txtEmergencyNum.Width = 1.0625!
        '
        'txtIATANextDay
        '
        Me.txtIATANextDay.Height = 0.1694444!
        Me.txtIATANextDay.HyperLink = ""
        Me.txtIATANextDay.Left = 6.395833!
        Me.txtIATANextDay.Name = "txtIATANextDay"
        Me.txtIATANextDay.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.txtIATANextDay.Text = "X "
        Me.txtIATANextDay.Top = 0.01041667!
        Me.txtIATANextDay.Width = 0.1208333!
        '
        'Line77
        '
        Me.Line77.AnchorBottom = True
        Me.Line77.Height = 0.1875!
        Me.Line77.Left = 6.65!
        Me.Line77.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line77.LineWeight = 1.0!
        Me.Line77.Name = "Line77"
        Me.Line77.Top = 0.0!
        Me.Line77.Width = 0.0!
        Me.Line77.X1 = 6.65!
        Me.Line77.X2 = 6.65!
        Me.Line77.Y1 = 0.0!
        Me.Line77.Y2 = 0.1875!
        '
        'ReportHeader
        '
        Me.ReportHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text28, Me.txtTotPackages, Me.Line2Section4, Me.Line6Section4, Me.Line7Section4, Me.Line9Section4, Me.Line10Section4, Me.Line11Section4, Me.Line12Section4, Me.Line13Section4, Me.Line3Section4, Me.Label3, Me.Label4, Me.Text25, Me.txtTotGround, Me.Text23, Me.Text26, Me.Text27, Me.txtTotNextDay, Me.txtTot3Day, Me.txtTot2Day, Me.Label5, Me.txtTotIATA12, Me.Label6, Me.txtTotIATA35, Me.Label10, Me.txtTotCargoCFR, Me.Label11, Me.txtTotCargoIATA, Me.Label15, Me.txtTotIATANextDay})
        Me.ReportFooter.Height = 0.5520833!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Text28
        '
        Me.Text28.Height = 0.1666667!
        Me.Text28.HyperLink = ""
        Me.Text28.Left = 8.052083!
        Me.Text28.Name = "Text28"
        Me.Text28.Style = "font-weight: bold; text-align: right"
        Me.Text28.Text = "Total Package Count ="
        Me.Text28.Top = 0.0625!
        Me.Text28.Width = 1.530556!
        '
        'txtTotPackages
        '
        Me.txtTotPackages.CanGrow = False
        Me.txtTotPackages.Height = 0.1666667!
        Me.txtTotPackages.Left = 9.677083!
        Me.txtTotPackages.Name = "txtTotPackages"
        Me.txtTotPackages.Style = "font-weight: bold; text-align: left"
        Me.txtTotPackages.SummaryGroup = "Section3"
        Me.txtTotPackages.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTotPackages.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotPackages.Text = "TotPackages"
        Me.txtTotPackages.Top = 0.0625!
        Me.txtTotPackages.Width = 0.75!
        '
        'Line2Section4
        '
        Me.Line2Section4.Height = 0.0!
        Me.Line2Section4.Left = 3.461111!
        Me.Line2Section4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2Section4.LineWeight = 1.0!
        Me.Line2Section4.Name = "Line2Section4"
        Me.Line2Section4.Top = 0.0!
        Me.Line2Section4.Width = 0.0!
        Me.Line2Section4.X1 = 3.461111!
        Me.Line2Section4.X2 = 3.461111!
        Me.Line2Section4.Y1 = 0.0!
        Me.Line2Section4.Y2 = 0.0!
        '
        'Line6Section4
        '
        Me.Line6Section4.Height = 0.0!
        Me.Line6Section4.Left = 3.984722!
        Me.Line6Section4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line6Section4.LineWeight = 1.0!
        Me.Line6Section4.Name = "Line6Section4"
        Me.Line6Section4.Top = 0.0!
        Me.Line6Section4.Width = 0.0!
        Me.Line6Section4.X1 = 3.984722!
        Me.Line6Section4.X2 = 3.984722!
        Me.Line6Section4.Y1 = 0.0!
        Me.Line6Section4.Y2 = 0.0!
        '
        'Line7Section4
        '
        Me.Line7Section4.Height = 0.0!
        Me.Line7Section4.Left = 5.815278!
        Me.Line7Section4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line7Section4.LineWeight = 1.0!
        Me.Line7Section4.Name = "Line7Section4"
        Me.Line7Section4.Top = 0.0!
        Me.Line7Section4.Width = 0.0!
        Me.Line7Section4.X1 = 5.815278!
        Me.Line7Section4.X2 = 5.815278!
        Me.Line7Section4.Y1 = 0.0!
        Me.Line7Section4.Y2 = 0.0!
        '
        'Line9Section4
        '
        Me.Line9Section4.Height = 0.0!
        Me.Line9Section4.Left = 6.205555!
        Me.Line9Section4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line9Section4.LineWeight = 1.0!
        Me.Line9Section4.Name = "Line9Section4"
        Me.Line9Section4.Top = 0.0!
        Me.Line9Section4.Width = 0.0!
        Me.Line9Section4.X1 = 6.205555!
        Me.Line9Section4.X2 = 6.205555!
        Me.Line9Section4.Y1 = 0.0!
        Me.Line9Section4.Y2 = 0.0!
        '
        'Line10Section4
        '
        Me.Line10Section4.Height = 0.0!
        Me.Line10Section4.Left = 6.527778!
        Me.Line10Section4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line10Section4.LineWeight = 1.0!
        Me.Line10Section4.Name = "Line10Section4"
        Me.Line10Section4.Top = 0.0!
        Me.Line10Section4.Width = 0.0!
        Me.Line10Section4.X1 = 6.527778!
        Me.Line10Section4.X2 = 6.527778!
        Me.Line10Section4.Y1 = 0.0!
        Me.Line10Section4.Y2 = 0.0!
        '
        'Line11Section4
        '
        Me.Line11Section4.Height = 0.0!
        Me.Line11Section4.Left = 6.85!
        Me.Line11Section4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line11Section4.LineWeight = 1.0!
        Me.Line11Section4.Name = "Line11Section4"
        Me.Line11Section4.Top = 0.0!
        Me.Line11Section4.Width = 0.0!
        Me.Line11Section4.X1 = 6.85!
        Me.Line11Section4.X2 = 6.85!
        Me.Line11Section4.Y1 = 0.0!
        Me.Line11Section4.Y2 = 0.0!
        '
        'Line12Section4
        '
        Me.Line12Section4.Height = 0.0!
        Me.Line12Section4.Left = 7.252778!
        Me.Line12Section4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line12Section4.LineWeight = 1.0!
        Me.Line12Section4.Name = "Line12Section4"
        Me.Line12Section4.Top = 0.0!
        Me.Line12Section4.Width = 0.0!
        Me.Line12Section4.X1 = 7.252778!
        Me.Line12Section4.X2 = 7.252778!
        Me.Line12Section4.Y1 = 0.0!
        Me.Line12Section4.Y2 = 0.0!
        '
        'Line13Section4
        '
        Me.Line13Section4.Height = 0.0!
        Me.Line13Section4.Left = 7.706944!
        Me.Line13Section4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line13Section4.LineWeight = 1.0!
        Me.Line13Section4.Name = "Line13Section4"
        Me.Line13Section4.Top = 0.0!
        Me.Line13Section4.Width = 0.0!
        Me.Line13Section4.X1 = 7.706944!
        Me.Line13Section4.X2 = 7.706944!
        Me.Line13Section4.Y1 = 0.0!
        Me.Line13Section4.Y2 = 0.0!
        '
        'Line3Section4
        '
        Me.Line3Section4.Height = 0.0!
        Me.Line3Section4.Left = 9.302778!
        Me.Line3Section4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3Section4.LineWeight = 1.0!
        Me.Line3Section4.Name = "Line3Section4"
        Me.Line3Section4.Top = 0.0!
        Me.Line3Section4.Width = 0.0!
        Me.Line3Section4.X1 = 9.302778!
        Me.Line3Section4.X2 = 9.302778!
        Me.Line3Section4.Y1 = 0.0!
        Me.Line3Section4.Y2 = 0.0!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = ""
        Me.Label3.Left = 0.0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-weight: bold; text-align: left"
        Me.Label3.Text = "49-CFR:"
        Me.Label3.Top = 0.0625!
        Me.Label3.Width = 0.625!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = ""
        Me.Label4.Left = 0.0!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-weight: bold; text-align: left"
        Me.Label4.Text = "IATA:"
        Me.Label4.Top = 0.3125!
        Me.Label4.Width = 0.625!
        '
        'Text25
        '
        Me.Text25.Height = 0.1666667!
        Me.Text25.HyperLink = ""
        Me.Text25.Left = 0.8125!
        Me.Text25.Name = "Text25"
        Me.Text25.Style = "font-weight: bold; text-align: right"
        Me.Text25.Text = "Ground ="
        Me.Text25.Top = 0.07291666!
        Me.Text25.Width = 0.8055556!
        '
        'txtTotGround
        '
        Me.txtTotGround.CanGrow = False
        Me.txtTotGround.Height = 0.1666667!
        Me.txtTotGround.Left = 1.625!
        Me.txtTotGround.Name = "txtTotGround"
        Me.txtTotGround.Style = "font-weight: bold; text-align: left"
        Me.txtTotGround.SummaryGroup = "Section3"
        Me.txtTotGround.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTotGround.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotGround.Text = "TotGround"
        Me.txtTotGround.Top = 0.07291666!
        Me.txtTotGround.Width = 0.4375!
        '
        'Text23
        '
        Me.Text23.Height = 0.1666667!
        Me.Text23.HyperLink = ""
        Me.Text23.Left = 2.125!
        Me.Text23.Name = "Text23"
        Me.Text23.Style = "font-weight: bold; text-align: right"
        Me.Text23.Text = "Next Day Air ="
        Me.Text23.Top = 0.07291666!
        Me.Text23.Width = 1.027083!
        '
        'Text26
        '
        Me.Text26.Height = 0.1666667!
        Me.Text26.HyperLink = ""
        Me.Text26.Left = 3.6875!
        Me.Text26.Name = "Text26"
        Me.Text26.Style = "font-weight: bold; text-align: right"
        Me.Text26.Text = "2 Day Air ="
        Me.Text26.Top = 0.07291666!
        Me.Text26.Width = 0.8055556!
        '
        'Text27
        '
        Me.Text27.Height = 0.1666667!
        Me.Text27.HyperLink = ""
        Me.Text27.Left = 5.0625!
        Me.Text27.Name = "Text27"
        Me.Text27.Style = "font-weight: bold; text-align: right"
        Me.Text27.Text = "3 Day Air ="
        Me.Text27.Top = 0.07291666!
        Me.Text27.Width = 0.8055556!
        '
        'txtTotNextDay
        '
        Me.txtTotNextDay.CanGrow = False
        Me.txtTotNextDay.Height = 0.1666667!
        Me.txtTotNextDay.Left = 3.1875!
        Me.txtTotNextDay.Name = "txtTotNextDay"
        Me.txtTotNextDay.Style = "font-weight: bold; text-align: left"
        Me.txtTotNextDay.SummaryGroup = "Section3"
        Me.txtTotNextDay.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTotNextDay.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotNextDay.Text = "TotNextDay"
        Me.txtTotNextDay.Top = 0.07291666!
        Me.txtTotNextDay.Width = 0.4375!
        '
        'txtTot3Day
        '
        Me.txtTot3Day.CanGrow = False
        Me.txtTot3Day.Height = 0.1666667!
        Me.txtTot3Day.Left = 5.875!
        Me.txtTot3Day.Name = "txtTot3Day"
        Me.txtTot3Day.Style = "font-weight: bold; text-align: left"
        Me.txtTot3Day.SummaryGroup = "Section3"
        Me.txtTot3Day.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTot3Day.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTot3Day.Text = "Tot3Day"
        Me.txtTot3Day.Top = 0.07291666!
        Me.txtTot3Day.Width = 0.4375!
        '
        'txtTot2Day
        '
        Me.txtTot2Day.CanGrow = False
        Me.txtTot2Day.Height = 0.1666667!
        Me.txtTot2Day.Left = 4.5625!
        Me.txtTot2Day.Name = "txtTot2Day"
        Me.txtTot2Day.Style = "font-weight: bold; text-align: left"
        Me.txtTot2Day.SummaryGroup = "Section3"
        Me.txtTot2Day.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTot2Day.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTot2Day.Text = "Tot2Day"
        Me.txtTot2Day.Top = 0.07291666!
        Me.txtTot2Day.Width = 0.4375!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = ""
        Me.Label5.Left = 3.6875!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-weight: bold; text-align: right"
        Me.Label5.Text = "2 Day Air ="
        Me.Label5.Top = 0.3229167!
        Me.Label5.Width = 0.8229167!
        '
        'txtTotIATA12
        '
        Me.txtTotIATA12.CanGrow = False
        Me.txtTotIATA12.Height = 0.1666667!
        Me.txtTotIATA12.Left = 4.5625!
        Me.txtTotIATA12.Name = "txtTotIATA12"
        Me.txtTotIATA12.Style = "font-weight: bold; text-align: left"
        Me.txtTotIATA12.SummaryGroup = "Section3"
        Me.txtTotIATA12.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTotIATA12.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotIATA12.Text = "TotGround"
        Me.txtTotIATA12.Top = 0.3229167!
        Me.txtTotIATA12.Width = 0.4375!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = ""
        Me.Label6.Left = 5.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: right"
        Me.Label6.Text = "3 Day Air ="
        Me.Label6.Top = 0.3229167!
        Me.Label6.Width = 0.8125!
        '
        'txtTotIATA35
        '
        Me.txtTotIATA35.CanGrow = False
        Me.txtTotIATA35.Height = 0.1666667!
        Me.txtTotIATA35.Left = 5.9375!
        Me.txtTotIATA35.Name = "txtTotIATA35"
        Me.txtTotIATA35.Style = "font-weight: bold; text-align: left"
        Me.txtTotIATA35.SummaryGroup = "Section3"
        Me.txtTotIATA35.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTotIATA35.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotIATA35.Text = "TotNextDay"
        Me.txtTotIATA35.Top = 0.3229167!
        Me.txtTotIATA35.Width = 0.4375!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = ""
        Me.Label10.Left = 6.375!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-weight: bold; text-align: right"
        Me.Label10.Text = "Cargo ="
        Me.Label10.Top = 0.07291666!
        Me.Label10.Width = 0.625!
        '
        'txtTotCargoCFR
        '
        Me.txtTotCargoCFR.CanGrow = False
        Me.txtTotCargoCFR.Height = 0.1666667!
        Me.txtTotCargoCFR.Left = 7.0625!
        Me.txtTotCargoCFR.Name = "txtTotCargoCFR"
        Me.txtTotCargoCFR.Style = "font-weight: bold; text-align: left"
        Me.txtTotCargoCFR.SummaryGroup = "Section3"
        Me.txtTotCargoCFR.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTotCargoCFR.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotCargoCFR.Text = "TotCargo"
        Me.txtTotCargoCFR.Top = 0.07291666!
        Me.txtTotCargoCFR.Width = 0.4375!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = ""
        Me.Label11.Left = 6.375!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-weight: bold; text-align: right"
        Me.Label11.Text = "Cargo ="
        Me.Label11.Top = 0.3229167!
        Me.Label11.Width = 0.625!
        '
        'txtTotCargoIATA
        '
        Me.txtTotCargoIATA.CanGrow = False
        Me.txtTotCargoIATA.Height = 0.1666667!
        Me.txtTotCargoIATA.Left = 7.0625!
        Me.txtTotCargoIATA.Name = "txtTotCargoIATA"
        Me.txtTotCargoIATA.Style = "font-weight: bold; text-align: left"
        Me.txtTotCargoIATA.SummaryGroup = "Section3"
        Me.txtTotCargoIATA.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTotCargoIATA.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotCargoIATA.Text = "TotCargo"
        Me.txtTotCargoIATA.Top = 0.3229167!
        Me.txtTotCargoIATA.Width = 0.4375!
        '
        'Label15
        '
        Me.Label15.Height = 0.1666667!
        Me.Label15.HyperLink = ""
        Me.Label15.Left = 2.125!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-weight: bold; text-align: right"
        Me.Label15.Text = "Next Day Air ="
        Me.Label15.Top = 0.3229167!
        Me.Label15.Width = 1.027083!
        '
        'txtTotIATANextDay
        '
        Me.txtTotIATANextDay.CanGrow = False
        Me.txtTotIATANextDay.Height = 0.1666667!
        Me.txtTotIATANextDay.Left = 3.1875!
        Me.txtTotIATANextDay.Name = "txtTotIATANextDay"
        Me.txtTotIATANextDay.Style = "font-weight: bold; text-align: left"
        Me.txtTotIATANextDay.SummaryGroup = "Section3"
        Me.txtTotIATANextDay.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtTotIATANextDay.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotIATANextDay.Text = "TotNextDay"
        Me.txtTotIATANextDay.Top = 0.3229167!
        Me.txtTotIATANextDay.Width = 0.4375!
        '
        'PageHeader
        '
        Me.PageHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Box1, Me.Text1, Me.Label8, Me.Label13, Me.Label2, Me.Label1, Me.Text2, Me.Text12, Me.Text16, Me.txtShipperName, Me.Line13, Me.Line3, Me.Label7, Me.Line26, Me.Line53, Me.Label14, Me.Text3, Me.Text8, Me.Text9, Me.Text11, Me.Text13, Me.Text14, Me.Text15, Me.Line2, Me.Line6, Me.Line7, Me.Line9, Me.Line10, Me.Line11, Me.Line12, Me.Line22, Me.Line23, Me.Label9, Me.Line8, Me.Line76})
        Me.PageHeader.Height = 1.5!
        Me.PageHeader.Name = "PageHeader"
        '
        'Box1
        '
        Me.Box1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Box1.Height = 0.4375!
        Me.Box1.Left = 0.0!
        Me.Box1.Name = "Box1"
        Me.Box1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Box1.Top = 1.052!
        Me.Box1.Width = 10.5!
        '
        'Text1
        '
        Me.Text1.Height = 0.4375!
        Me.Text1.HyperLink = ""
        Me.Text1.Left = 9.354167!
        Me.Text1.Name = "Text1"
        Me.Text1.Style = "font-size: 8pt; text-align: center"
        Me.Text1.Text = "TRK # SHIPPER NAME EMERGENCY CONTACT NUMBER"
        Me.Text1.Top = 1.041583!
        Me.Text1.Width = 1.125!
        '
        'Label8
        '
        Me.Label8.Height = 0.375!
        Me.Label8.HyperLink = ""
        Me.Label8.Left = 7.041667!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 7pt; text-align: center"
        Me.Label8.Text = "Cargo IATA (x)"
        Me.Label8.Top = 1.08325!
        Me.Label8.Width = 0.3125!
        '
        'Label13
        '
        Me.Label13.Height = 0.375!
        Me.Label13.HyperLink = ""
        Me.Label13.Left = 6.28125!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 7pt; text-align: center"
        Me.Label13.Text = "Next Day Air (IATA)"
        Me.Label13.Top = 1.08325!
        Me.Label13.Width = 0.375!
        '
        'Label2
        '
        Me.Label2.Height = 0.375!
        Me.Label2.HyperLink = ""
        Me.Label2.Left = 5.90625!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 7pt; text-align: center"
        Me.Label2.Text = "2nd Day Air (IATA)"
        Me.Label2.Top = 1.08325!
        Me.Label2.Width = 0.375!
        '
        'Label1
        '
        Me.Label1.Height = 0.375!
        Me.Label1.HyperLink = ""
        Me.Label1.Left = 5.572917!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 7pt; text-align: center"
        Me.Label1.Text = "3 Day Select (IATA)"
        Me.Label1.Top = 1.08325!
        Me.Label1.Width = 0.3125!
        '
        'Text2
        '
        Me.Text2.Height = 0.2819445!
        Me.Text2.HyperLink = ""
        Me.Text2.Left = 0.5416667!
        Me.Text2.Name = "Text2"
        Me.Text2.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.Text2.Text = "SHIPPER'S CERTIFICATION FOR HAZARDOUS MATERIAL"
        Me.Text2.Top = 0.3125!
        Me.Text2.Width = 1.852778!
        '
        'Text12
        '
        Me.Text12.Height = 0.2708333!
        Me.Text12.HyperLink = ""
        Me.Text12.Left = 7.427083!
        Me.Text12.Name = "Text12"
        Me.Text12.Style = "font-size: 8pt; text-align: left"
        Me.Text12.Text = "UPS Ref #"
        Me.Text12.Top = 1.156167!
        Me.Text12.Width = 0.34375!
        '
        'Text16
        '
        Me.Text16.Height = 0.1354167!
        Me.Text16.HyperLink = ""
        Me.Text16.Left = 7.854167!
        Me.Text16.Name = "Text16"
        Me.Text16.Style = "font-size: 8pt; text-align: left"
        Me.Text16.Text = "City, State"
        Me.Text16.Top = 1.166583!
        Me.Text16.Width = 0.5729167!
        '
        'txtShipperName
        '
        Me.txtShipperName.CanGrow = False
        Me.txtShipperName.Height = 0.1611111!
        Me.txtShipperName.Left = 0.3020833!
        Me.txtShipperName.Name = "txtShipperName"
        Me.txtShipperName.Style = "font-weight: bold; text-align: left"
        Me.txtShipperName.Text = "ShipperName"
        Me.txtShipperName.Top = 0.04375!
        Me.txtShipperName.Width = 1.611111!
        '
        'Line13
        '
        Me.Line13.AnchorBottom = True
        Me.Line13.Height = 0.4375!
        Me.Line13.Left = 7.823085!
        Me.Line13.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 1.052!
        Me.Line13.Width = 0.0!
        Me.Line13.X1 = 7.823085!
        Me.Line13.X2 = 7.823085!
        Me.Line13.Y1 = 1.052!
        Me.Line13.Y2 = 1.4895!
        '
        'Line3
        '
        Me.Line3.AnchorBottom = True
        Me.Line3.Height = 0.4375!
        Me.Line3.Left = 8.646001!
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.052!
        Me.Line3.Width = 0.0!
        Me.Line3.X1 = 8.646001!
        Me.Line3.X2 = 8.646001!
        Me.Line3.Y1 = 1.052!
        Me.Line3.Y2 = 1.4895!
        '
        'Label7
        '
        Me.Label7.Height = 0.28125!
        Me.Label7.HyperLink = ""
        Me.Label7.Left = 8.791667!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 8pt; text-align: center"
        Me.Label7.Text = "Packing Inst."
        Me.Label7.Top = 1.14575!
        Me.Label7.Width = 0.4270833!
        '
        'Line26
        '
        Me.Line26.AnchorBottom = True
        Me.Line26.Height = 0.4375!
        Me.Line26.Left = 9.34375!
        Me.Line26.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line26.LineWeight = 1.0!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 1.052!
        Me.Line26.Width = 0.0!
        Me.Line26.X1 = 9.34375!
        Me.Line26.X2 = 9.34375!
        Me.Line26.Y1 = 1.052!
        Me.Line26.Y2 = 1.4895!
        '
        'Line53
        '
        Me.Line53.AnchorBottom = True
        Me.Line53.Height = 0.4391669!
        Me.Line53.Left = 7.391834!
        Me.Line53.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line53.LineWeight = 1.0!
        Me.Line53.Name = "Line53"
        Me.Line53.Top = 1.052!
        Me.Line53.Width = 0.0!
        Me.Line53.X1 = 7.391834!
        Me.Line53.X2 = 7.391834!
        Me.Line53.Y1 = 1.052!
        Me.Line53.Y2 = 1.491167!
        '
        'Label14
        '
        Me.Label14.Height = 0.25!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.03125!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 8pt"
        Me.Label14.Text = "OP-950A 3/2010"
        Me.Label14.Top = 0.6979167!
        Me.Label14.Width = 0.5625!
        '
        'Text3
        '
        Me.Text3.Height = 0.3125!
        Me.Text3.HyperLink = ""
        Me.Text3.Left = 0.07291666!
        Me.Text3.Name = "Text3"
        Me.Text3.Style = "font-size: 8pt; text-align: left"
        Me.Text3.Text = "Proper Shipping Name of Material, Hazard Class, ID Number, Packing Group"
        Me.Text3.Top = 1.14575!
        Me.Text3.Width = 2.125!
        '
        'Text8
        '
        Me.Text8.Height = 0.3125!
        Me.Text8.HyperLink = ""
        Me.Text8.Left = 2.291667!
        Me.Text8.Name = "Text8"
        Me.Text8.Style = "font-size: 8pt; text-align: left"
        Me.Text8.Text = "Mass or Capacity"
        Me.Text8.Top = 1.14575!
        Me.Text8.Width = 0.5!
        '
        'Text9
        '
        Me.Text9.Height = 0.28125!
        Me.Text9.HyperLink = ""
        Me.Text9.Left = 2.822917!
        Me.Text9.Name = "Text9"
        Me.Text9.Style = "font-size: 8pt; text-align: left"
        Me.Text9.Text = "Type of Label(s) required"
        Me.Text9.Top = 1.14575!
        Me.Text9.Width = 1.28125!
        '
        'Text11
        '
        Me.Text11.Height = 0.3625!
        Me.Text11.HyperLink = ""
        Me.Text11.Left = 4.135417!
        Me.Text11.Name = "Text11"
        Me.Text11.Style = "font-size: 7pt; text-align: center"
        Me.Text11.Text = "Ground(CFR)"
        Me.Text11.Top = 1.08325!
        Me.Text11.Width = 0.3625!
        '
        'Text13
        '
        Me.Text13.Height = 0.3625!
        Me.Text13.HyperLink = ""
        Me.Text13.Left = 4.489583!
        Me.Text13.Name = "Text13"
        Me.Text13.Style = "font-size: 7pt; text-align: center"
        Me.Text13.Text = "3 Day Select (CFR)"
        Me.Text13.Top = 1.08325!
        Me.Text13.Width = 0.3222222!
        '
        'Text14
        '
        Me.Text14.Height = 0.3645833!
        Me.Text14.HyperLink = ""
        Me.Text14.Left = 4.802083!
        Me.Text14.Name = "Text14"
        Me.Text14.Style = "font-size: 7pt; text-align: center"
        Me.Text14.Text = "2nd Day Air (CFR)"
        Me.Text14.Top = 1.08325!
        Me.Text14.Width = 0.3645833!
        '
        'Text15
        '
        Me.Text15.Height = 0.3645833!
        Me.Text15.HyperLink = ""
        Me.Text15.Left = 5.197917!
        Me.Text15.Name = "Text15"
        Me.Text15.Style = "font-size: 7pt; text-align: center"
        Me.Text15.Text = "Next Day Air (CFR)"
        Me.Text15.Top = 1.08325!
        Me.Text15.Width = 0.3541667!
        '
        'Line2
        '
        Me.Line2.AnchorBottom = True
        Me.Line2.Height = 0.4375!
        Me.Line2.Left = 2.27!
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.052!
        Me.Line2.Width = 0.0!
        Me.Line2.X1 = 2.27!
        Me.Line2.X2 = 2.27!
        Me.Line2.Y1 = 1.052!
        Me.Line2.Y2 = 1.4895!
        '
        'Line6
        '
        Me.Line6.AnchorBottom = True
        Me.Line6.Height = 0.4375!
        Me.Line6.Left = 2.77!
        Me.Line6.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.052!
        Me.Line6.Width = 0.0!
        Me.Line6.X1 = 2.77!
        Me.Line6.X2 = 2.77!
        Me.Line6.Y1 = 1.052!
        Me.Line6.Y2 = 1.4895!
        '
        'Line7
        '
        Me.Line7.AnchorBottom = True
        Me.Line7.Height = 0.4375!
        Me.Line7.Left = 4.13!
        Me.Line7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 1.062417!
        Me.Line7.Width = 0.0!
        Me.Line7.X1 = 4.13!
        Me.Line7.X2 = 4.13!
        Me.Line7.Y1 = 1.062417!
        Me.Line7.Y2 = 1.499917!
        '
        'Line9
        '
        Me.Line9.AnchorBottom = True
        Me.Line9.Height = 0.4375!
        Me.Line9.Left = 4.49!
        Me.Line9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 1.062417!
        Me.Line9.Width = 0.0!
        Me.Line9.X1 = 4.49!
        Me.Line9.X2 = 4.49!
        Me.Line9.Y1 = 1.062417!
        Me.Line9.Y2 = 1.499917!
        '
        'Line10
        '
        Me.Line10.AnchorBottom = True
        Me.Line10.Height = 0.4375!
        Me.Line10.Left = 4.8!
        Me.Line10.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 1.052!
        Me.Line10.Width = 0.0!
        Me.Line10.X1 = 4.8!
        Me.Line10.X2 = 4.8!
        Me.Line10.Y1 = 1.052!
        Me.Line10.Y2 = 1.4895!
        '
        'Line11
        '
        Me.Line11.AnchorBottom = True
        Me.Line11.Height = 0.4375!
        Me.Line11.Left = 5.221!
        Me.Line11.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 1.05175!
        Me.Line11.Width = 0.0!
        Me.Line11.X1 = 5.221!
        Me.Line11.X2 = 5.221!
        Me.Line11.Y1 = 1.05175!
        Me.Line11.Y2 = 1.48925!
        '
        'Line12
        '
        Me.Line12.AnchorBottom = True
        Me.Line12.Height = 0.4375!
        Me.Line12.Left = 7.03!
        Me.Line12.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 1.052!
        Me.Line12.Width = 0.0!
        Me.Line12.X1 = 7.03!
        Me.Line12.X2 = 7.03!
        Me.Line12.Y1 = 1.052!
        Me.Line12.Y2 = 1.4895!
        '
        'Line22
        '
        Me.Line22.AnchorBottom = True
        Me.Line22.Height = 0.4375!
        Me.Line22.Left = 5.56!
        Me.Line22.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 1.062417!
        Me.Line22.Width = 0.0!
        Me.Line22.X1 = 5.56!
        Me.Line22.X2 = 5.56!
        Me.Line22.Y1 = 1.062417!
        Me.Line22.Y2 = 1.499917!
        '
        'Line23
        '
        Me.Line23.AnchorBottom = True
        Me.Line23.Height = 0.4375!
        Me.Line23.Left = 5.9!
        Me.Line23.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 1.062417!
        Me.Line23.Width = 0.0!
        Me.Line23.X1 = 5.9!
        Me.Line23.X2 = 5.9!
        Me.Line23.Y1 = 1.062417!
        Me.Line23.Y2 = 1.499917!
        '
        'Label9
        '
        Me.Label9.Height = 0.375!
        Me.Label9.HyperLink = ""
        Me.Label9.Left = 6.677083!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 7pt; text-align: center"
        Me.Label9.Text = "Cargo CFR (x)"
        Me.Label9.Top = 1.08325!
        Me.Label9.Width = 0.3125!
        '
        'Line8
        '
        Me.Line8.AnchorBottom = True
        Me.Line8.Height = 0.4375!
        Me.Line8.Left = 6.65!
        Me.Line8.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 1.052!
        Me.Line8.Width = 0.0!
        Me.Line8.X1 = 6.65!
        Me.Line8.X2 = 6.65!
        Me.Line8.Y1 = 1.052!
        Me.Line8.Y2 = 1.4895!
        '
        'Line76
        '
        Me.Line76.AnchorBottom = True
        Me.Line76.Height = 0.4375!
        Me.Line76.Left = 6.29!
        Me.Line76.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line76.LineWeight = 1.0!
        Me.Line76.Name = "Line76"
        Me.Line76.Top = 1.052!
        Me.Line76.Width = 0.0!
        Me.Line76.X1 = 6.29!
        Me.Line76.X2 = 6.29!
        Me.Line76.Y1 = 1.052!
        Me.Line76.Y2 = 1.4895!
        '
        'PageFooter
        '
        Me.PageFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text22, Me.Text29, Me.txtEmployeeName, Me.Text24, Me.txtPage, Me.Text21, Me.Field13, Me.Line4, Me.txtPageNumber, Me.txtMaxPages})
        Me.PageFooter.Height = 0.6756944!
        Me.PageFooter.Name = "PageFooter"
        '
        'Text22
        '
        Me.Text22.Height = 0.4013333!
        Me.Text22.HyperLink = ""
        Me.Text22.Left = 0.8958333!
        Me.Text22.Name = "Text22"
        Me.Text22.Style = "font-size: 8pt; text-align: left"
        Me.Text22.Text = resources.GetString("Text22.Text")
        Me.Text22.Top = 0.04166667!
        Me.Text22.Width = 9.21875!
        '
        'Text29
        '
        Me.Text29.Height = 0.1611111!
        Me.Text29.HyperLink = ""
        Me.Text29.Left = 0.201!
        Me.Text29.Name = "Text29"
        Me.Text29.Style = "font-weight: bold; text-align: left"
        Me.Text29.Text = "CERTIFICATION"
        Me.Text29.Top = 0.473!
        Me.Text29.Width = 1.127778!
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.CanGrow = False
        Me.txtEmployeeName.Height = 0.1611111!
        Me.txtEmployeeName.Left = 1.369055!
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Style = "font-weight: bold; text-align: left"
        Me.txtEmployeeName.Text = "EmployeeName"
        Me.txtEmployeeName.Top = 0.473!
        Me.txtEmployeeName.Width = 2.698611!
        '
        'Text24
        '
        Me.Text24.Height = 0.125!
        Me.Text24.HyperLink = ""
        Me.Text24.Left = 6.806555!
        Me.Text24.Name = "Text24"
        Me.Text24.Style = "font-size: 8pt; text-align: left"
        Me.Text24.Text = "Date"
        Me.Text24.Top = 0.5132778!
        Me.Text24.Width = 0.2819445!
        '
        'txtPage
        '
        Me.txtPage.CanGrow = False
        Me.txtPage.DataField = "'= [@PageOfPages]"
        Me.txtPage.Height = 0.125!
        Me.txtPage.Left = 8.498222!
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Style = "font-size: 8pt; text-align: left"
        Me.txtPage.Text = "PageOfPages"
        Me.txtPage.Top = 0.5132778!
        Me.txtPage.Width = 1.409722!
        '
        'Text21
        '
        Me.Text21.Height = 0.1416667!
        Me.Text21.HyperLink = ""
        Me.Text21.Left = 0.01388889!
        Me.Text21.Name = "Text21"
        Me.Text21.Style = "font-size: 8pt; font-weight: bold; text-align: left"
        Me.Text21.Text = "CERTIFICATION"
        Me.Text21.Top = 0.04027778!
        Me.Text21.Width = 0.8861111!
        '
        'Field13
        '
        Me.Field13.CanGrow = False
        Me.Field13.DataField = "ShipDate"
        Me.Field13.Height = 0.1652778!
        Me.Field13.Left = 7.126!
        Me.Field13.Name = "Field13"
        Me.Field13.Style = "font-weight: bold; text-align: left"
        Me.Field13.Text = "ShipDate"
        Me.Field13.Top = 0.4799444!
        Me.Field13.Width = 1.215278!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 1.369055!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.6524446!
        Me.Line4.Width = 5.216667!
        Me.Line4.X1 = 1.369055!
        Me.Line4.X2 = 6.585722!
        Me.Line4.Y1 = 0.6524446!
        Me.Line4.Y2 = 0.6524446!
        '
        'txtPageNumber
        '
        Me.txtPageNumber.Height = 0.2!
        Me.txtPageNumber.Left = 9.125!
        Me.txtPageNumber.Name = "txtPageNumber"
        Me.txtPageNumber.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtPageNumber.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageNumber.Text = "TextBox10"
        Me.txtPageNumber.Top = 0.3!
        Me.txtPageNumber.Visible = False
        Me.txtPageNumber.Width = 0.375!
        '
        'txtMaxPages
        '
        Me.txtMaxPages.Height = 0.2!
        Me.txtMaxPages.Left = 9.5625!
        Me.txtMaxPages.Name = "txtMaxPages"
        Me.txtMaxPages.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtMaxPages.Text = "TextBox11"
        Me.txtMaxPages.Top = 0.3!
        Me.txtMaxPages.Visible = False
        Me.txtMaxPages.Width = 0.3125!
        '
        'grpHeader_ShipmentID
        '
        Me.grpHeader_ShipmentID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grpHeader_ShipmentID.CanGrow = False
        Me.grpHeader_ShipmentID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line2Section9, Me.Line6Section9, Me.Line7Section9, Me.Line9Section9, Me.Line10Section9, Me.Line11Section9, Me.Line12Section9, Me.Line13Section9, Me.Line3Section9})
        Me.grpHeader_ShipmentID.DataField = "ShipmentID"
        Me.grpHeader_ShipmentID.Height = 0.0!
        Me.grpHeader_ShipmentID.KeepTogether = True
        Me.grpHeader_ShipmentID.Name = "grpHeader_ShipmentID"
        '
        'Line2Section9
        '
        Me.Line2Section9.Height = 0.0!
        Me.Line2Section9.Left = 3.461111!
        Me.Line2Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2Section9.LineWeight = 1.0!
        Me.Line2Section9.Name = "Line2Section9"
        Me.Line2Section9.Top = 0.0!
        Me.Line2Section9.Width = 0.0!
        Me.Line2Section9.X1 = 3.461111!
        Me.Line2Section9.X2 = 3.461111!
        Me.Line2Section9.Y1 = 0.0!
        Me.Line2Section9.Y2 = 0.0!
        '
        'Line6Section9
        '
        Me.Line6Section9.Height = 0.0!
        Me.Line6Section9.Left = 3.984722!
        Me.Line6Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line6Section9.LineWeight = 1.0!
        Me.Line6Section9.Name = "Line6Section9"
        Me.Line6Section9.Top = 0.0!
        Me.Line6Section9.Width = 0.0!
        Me.Line6Section9.X1 = 3.984722!
        Me.Line6Section9.X2 = 3.984722!
        Me.Line6Section9.Y1 = 0.0!
        Me.Line6Section9.Y2 = 0.0!
        '
        'Line7Section9
        '
        Me.Line7Section9.Height = 0.0!
        Me.Line7Section9.Left = 5.815278!
        Me.Line7Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line7Section9.LineWeight = 1.0!
        Me.Line7Section9.Name = "Line7Section9"
        Me.Line7Section9.Top = 0.0!
        Me.Line7Section9.Width = 0.0!
        Me.Line7Section9.X1 = 5.815278!
        Me.Line7Section9.X2 = 5.815278!
        Me.Line7Section9.Y1 = 0.0!
        Me.Line7Section9.Y2 = 0.0!
        '
        'Line9Section9
        '
        Me.Line9Section9.Height = 0.0!
        Me.Line9Section9.Left = 6.205555!
        Me.Line9Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line9Section9.LineWeight = 1.0!
        Me.Line9Section9.Name = "Line9Section9"
        Me.Line9Section9.Top = 0.0!
        Me.Line9Section9.Width = 0.0!
        Me.Line9Section9.X1 = 6.205555!
        Me.Line9Section9.X2 = 6.205555!
        Me.Line9Section9.Y1 = 0.0!
        Me.Line9Section9.Y2 = 0.0!
        '
        'Line10Section9
        '
        Me.Line10Section9.Height = 0.0!
        Me.Line10Section9.Left = 6.527778!
        Me.Line10Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line10Section9.LineWeight = 1.0!
        Me.Line10Section9.Name = "Line10Section9"
        Me.Line10Section9.Top = 0.0!
        Me.Line10Section9.Width = 0.0!
        Me.Line10Section9.X1 = 6.527778!
        Me.Line10Section9.X2 = 6.527778!
        Me.Line10Section9.Y1 = 0.0!
        Me.Line10Section9.Y2 = 0.0!
        '
        'Line11Section9
        '
        Me.Line11Section9.Height = 0.0!
        Me.Line11Section9.Left = 6.85!
        Me.Line11Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line11Section9.LineWeight = 1.0!
        Me.Line11Section9.Name = "Line11Section9"
        Me.Line11Section9.Top = 0.0!
        Me.Line11Section9.Width = 0.0!
        Me.Line11Section9.X1 = 6.85!
        Me.Line11Section9.X2 = 6.85!
        Me.Line11Section9.Y1 = 0.0!
        Me.Line11Section9.Y2 = 0.0!
        '
        'Line12Section9
        '
        Me.Line12Section9.Height = 0.0!
        Me.Line12Section9.Left = 7.252778!
        Me.Line12Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line12Section9.LineWeight = 1.0!
        Me.Line12Section9.Name = "Line12Section9"
        Me.Line12Section9.Top = 0.0!
        Me.Line12Section9.Width = 0.0!
        Me.Line12Section9.X1 = 7.252778!
        Me.Line12Section9.X2 = 7.252778!
        Me.Line12Section9.Y1 = 0.0!
        Me.Line12Section9.Y2 = 0.0!
        '
        'Line13Section9
        '
        Me.Line13Section9.Height = 0.0!
        Me.Line13Section9.Left = 7.706944!
        Me.Line13Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line13Section9.LineWeight = 1.0!
        Me.Line13Section9.Name = "Line13Section9"
        Me.Line13Section9.Top = 0.0!
        Me.Line13Section9.Width = 0.0!
        Me.Line13Section9.X1 = 7.706944!
        Me.Line13Section9.X2 = 7.706944!
        Me.Line13Section9.Y1 = 0.0!
        Me.Line13Section9.Y2 = 0.0!
        '
        'Line3Section9
        '
        Me.Line3Section9.Height = 0.0!
        Me.Line3Section9.Left = 9.302778!
        Me.Line3Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3Section9.LineWeight = 1.0!
        Me.Line3Section9.Name = "Line3Section9"
        Me.Line3Section9.Top = 0.0!
        Me.Line3Section9.Width = 0.0!
        Me.Line3Section9.X1 = 9.302778!
        Me.Line3Section9.X2 = 9.302778!
        Me.Line3Section9.Y1 = 0.0!
        Me.Line3Section9.Y2 = 0.0!
        '
        'grpFooter_ShipmentID
        '
        Me.grpFooter_ShipmentID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grpFooter_ShipmentID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1})
        Me.grpFooter_ShipmentID.Height = 0.02!
        Me.grpFooter_ShipmentID.KeepTogether = True
        Me.grpFooter_ShipmentID.Name = "grpFooter_ShipmentID"
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 10.5!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 10.5!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'grpHeader_OverPackID
        '
        Me.grpHeader_OverPackID.DataField = "OverPackID"
        Me.grpHeader_OverPackID.Height = 0.0!
        Me.grpHeader_OverPackID.Name = "grpHeader_OverPackID"
        '
        'grpFooter_OverPackID
        '
        Me.grpFooter_OverPackID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtOverPackID, Me.txtNumOverPacks, Me.Line38, Me.Line39, Me.Line40, Me.Line41, Me.Line42, Me.Line43, Me.Line44, Me.Line45, Me.Line46, Me.Line47, Me.Line48, Me.Line49, Me.Line50, Me.Line52, Me.Line58, Me.Line59, Me.Line80})
        Me.grpFooter_OverPackID.Height = 0.2083333!
        Me.grpFooter_OverPackID.Name = "grpFooter_OverPackID"
        '
        'txtOverPackID
        '
        Me.txtOverPackID.DataField = "OverPackID"
        Me.txtOverPackID.Height = 0.1458333!
        Me.txtOverPackID.Left = 3.71875!
        Me.txtOverPackID.Name = "txtOverPackID"
        Me.txtOverPackID.Style = "font-size: 8pt; text-align: left"
        Me.txtOverPackID.Text = "OverPackID"
        Me.txtOverPackID.Top = 0.0!
        Me.txtOverPackID.Visible = False
        Me.txtOverPackID.Width = 0.34375!
        '
        'txtNumOverPacks
        '
        Me.txtNumOverPacks.DataField = "NumOverPacks"
        Me.txtNumOverPacks.Height = 0.125!
        Me.txtNumOverPacks.Left = 0.25!
        Me.txtNumOverPacks.Name = "txtNumOverPacks"
        Me.txtNumOverPacks.Style = "font-size: 8pt; text-align: left"
        Me.txtNumOverPacks.Text = "NumOverPacks"
        Me.txtNumOverPacks.Top = 0.0!
        Me.txtNumOverPacks.Width = 2.0!
        '
        'Line38
        '
        Me.Line38.AnchorBottom = True
        Me.Line38.Height = 0.25!
        Me.Line38.Left = 9.348334!
        Me.Line38.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line38.LineWeight = 1.0!
        Me.Line38.Name = "Line38"
        Me.Line38.Top = 0.0!
        Me.Line38.Width = 0.0!
        Me.Line38.X1 = 9.348334!
        Me.Line38.X2 = 9.348334!
        Me.Line38.Y1 = 0.0!
        Me.Line38.Y2 = 0.25!
        '
        'Line39
        '
        Me.Line39.AnchorBottom = True
        Me.Line39.Height = 0.1875!
        Me.Line39.Left = 10.5!
        Me.Line39.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line39.LineWeight = 1.0!
        Me.Line39.Name = "Line39"
        Me.Line39.Top = 0.0!
        Me.Line39.Width = 0.0!
        Me.Line39.X1 = 10.5!
        Me.Line39.X2 = 10.5!
        Me.Line39.Y1 = 0.0!
        Me.Line39.Y2 = 0.1875!
        '
        'Line40
        '
        Me.Line40.AnchorBottom = True
        Me.Line40.Height = 0.1875!
        Me.Line40.Left = 8.647916!
        Me.Line40.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line40.LineWeight = 1.0!
        Me.Line40.Name = "Line40"
        Me.Line40.Top = 0.0!
        Me.Line40.Width = 0.0!
        Me.Line40.X1 = 8.647916!
        Me.Line40.X2 = 8.647916!
        Me.Line40.Y1 = 0.0!
        Me.Line40.Y2 = 0.1875!
        '
        'Line41
        '
        Me.Line41.AnchorBottom = True
        Me.Line41.Height = 0.1875!
        Me.Line41.Left = 7.82!
        Me.Line41.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line41.LineWeight = 1.0!
        Me.Line41.Name = "Line41"
        Me.Line41.Top = 0.0!
        Me.Line41.Width = 0.0!
        Me.Line41.X1 = 7.82!
        Me.Line41.X2 = 7.82!
        Me.Line41.Y1 = 0.0!
        Me.Line41.Y2 = 0.1875!
        '
        'Line42
        '
        Me.Line42.AnchorBottom = True
        Me.Line42.Height = 0.1875!
        Me.Line42.Left = 6.29!
        Me.Line42.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line42.LineWeight = 1.0!
        Me.Line42.Name = "Line42"
        Me.Line42.Top = 0.0!
        Me.Line42.Width = 0.0!
        Me.Line42.X1 = 6.29!
        Me.Line42.X2 = 6.29!
        Me.Line42.Y1 = 0.0!
        Me.Line42.Y2 = 0.1875!
        '
        'Line43
        '
        Me.Line43.AnchorBottom = True
        Me.Line43.Height = 0.1875!
        Me.Line43.Left = 5.9!
        Me.Line43.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line43.LineWeight = 1.0!
        Me.Line43.Name = "Line43"
        Me.Line43.Top = 0.0!
        Me.Line43.Width = 0.0!
        Me.Line43.X1 = 5.9!
        Me.Line43.X2 = 5.9!
        Me.Line43.Y1 = 0.0!
        Me.Line43.Y2 = 0.1875!
        '
        'Line44
        '
        Me.Line44.AnchorBottom = True
        Me.Line44.Height = 0.1875!
        Me.Line44.Left = 5.56!
        Me.Line44.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line44.LineWeight = 1.0!
        Me.Line44.Name = "Line44"
        Me.Line44.Top = 0.0!
        Me.Line44.Width = 0.0!
        Me.Line44.X1 = 5.56!
        Me.Line44.X2 = 5.56!
        Me.Line44.Y1 = 0.0!
        Me.Line44.Y2 = 0.1875!
        '
        'Line45
        '
        Me.Line45.AnchorBottom = True
        Me.Line45.Height = 0.1875!
        Me.Line45.Left = 5.19!
        Me.Line45.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line45.LineWeight = 1.0!
        Me.Line45.Name = "Line45"
        Me.Line45.Top = 0.0!
        Me.Line45.Width = 0.0!
        Me.Line45.X1 = 5.19!
        Me.Line45.X2 = 5.19!
        Me.Line45.Y1 = 0.0!
        Me.Line45.Y2 = 0.1875!
        '
        'Line46
        '
        Me.Line46.AnchorBottom = True
        Me.Line46.Height = 0.1875!
        Me.Line46.Left = 4.8!
        Me.Line46.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line46.LineWeight = 1.0!
        Me.Line46.Name = "Line46"
        Me.Line46.Top = 0.0!
        Me.Line46.Width = 0.0!
        Me.Line46.X1 = 4.8!
        Me.Line46.X2 = 4.8!
        Me.Line46.Y1 = 0.0!
        Me.Line46.Y2 = 0.1875!
        '
        'Line47
        '
        Me.Line47.AnchorBottom = True
        Me.Line47.Height = 0.1875!
        Me.Line47.Left = 4.49!
        Me.Line47.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line47.LineWeight = 1.0!
        Me.Line47.Name = "Line47"
        Me.Line47.Top = 0.0!
        Me.Line47.Width = 0.0!
        Me.Line47.X1 = 4.49!
        Me.Line47.X2 = 4.49!
        Me.Line47.Y1 = 0.0!
        Me.Line47.Y2 = 0.1875!
        '
        'Line48
        '
        Me.Line48.AnchorBottom = True
        Me.Line48.Height = 0.1875!
        Me.Line48.Left = 4.13!
        Me.Line48.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line48.LineWeight = 1.0!
        Me.Line48.Name = "Line48"
        Me.Line48.Top = 0.0!
        Me.Line48.Width = 0.0!
        Me.Line48.X1 = 4.13!
        Me.Line48.X2 = 4.13!
        Me.Line48.Y1 = 0.0!
        Me.Line48.Y2 = 0.1875!
        '
        'Line49
        '
        Me.Line49.AnchorBottom = True
        Me.Line49.Height = 0.1875!
        Me.Line49.Left = 2.77!
        Me.Line49.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line49.LineWeight = 1.0!
        Me.Line49.Name = "Line49"
        Me.Line49.Top = 0.02083333!
        Me.Line49.Width = 0.0!
        Me.Line49.X1 = 2.77!
        Me.Line49.X2 = 2.77!
        Me.Line49.Y1 = 0.02083333!
        Me.Line49.Y2 = 0.2083333!
        '
        'Line50
        '
        Me.Line50.AnchorBottom = True
        Me.Line50.Height = 0.1875!
        Me.Line50.Left = 2.27!
        Me.Line50.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line50.LineWeight = 1.0!
        Me.Line50.Name = "Line50"
        Me.Line50.Top = 0.02083333!
        Me.Line50.Width = 0.0!
        Me.Line50.X1 = 2.27!
        Me.Line50.X2 = 2.27!
        Me.Line50.Y1 = 0.02083333!
        Me.Line50.Y2 = 0.2083333!
        '
        'Line52
        '
        Me.Line52.AnchorBottom = True
        Me.Line52.Height = 0.1895833!
        Me.Line52.Left = 0.01041667!
        Me.Line52.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line52.LineWeight = 1.0!
        Me.Line52.Name = "Line52"
        Me.Line52.Top = 0.0!
        Me.Line52.Width = 0.0!
        Me.Line52.X1 = 0.01041667!
        Me.Line52.X2 = 0.01041667!
        Me.Line52.Y1 = 0.0!
        Me.Line52.Y2 = 0.1895833!
        '
        'Line58
        '
        Me.Line58.AnchorBottom = True
        Me.Line58.Height = 0.1875!
        Me.Line58.Left = 7.03!
        Me.Line58.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line58.LineWeight = 1.0!
        Me.Line58.Name = "Line58"
        Me.Line58.Top = 0.0!
        Me.Line58.Width = 0.0!
        Me.Line58.X1 = 7.03!
        Me.Line58.X2 = 7.03!
        Me.Line58.Y1 = 0.0!
        Me.Line58.Y2 = 0.1875!
        '
        'Line59
        '
        Me.Line59.AnchorBottom = True
        Me.Line59.Height = 0.1875!
        Me.Line59.Left = 7.39!
        Me.Line59.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line59.LineWeight = 1.0!
        Me.Line59.Name = "Line59"
        Me.Line59.Top = 0.0!
        Me.Line59.Width = 0.0!
        Me.Line59.X1 = 7.39!
        Me.Line59.X2 = 7.39!
        Me.Line59.Y1 = 0.0!
        Me.Line59.Y2 = 0.1875!
        '
        'Line80
        '
        Me.Line80.AnchorBottom = True
        Me.Line80.Height = 0.1875!
        Me.Line80.Left = 6.65!
        Me.Line80.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line80.LineWeight = 1.0!
        Me.Line80.Name = "Line80"
        Me.Line80.Top = 0.0!
        Me.Line80.Width = 0.0!
        Me.Line80.X1 = 6.65!
        Me.Line80.X2 = 6.65!
        Me.Line80.Y1 = 0.0!
        Me.Line80.Y2 = 0.1875!
        '
        'grpHeader_QValue
        '
        Me.grpHeader_QValue.DataField = "PackageID"
        Me.grpHeader_QValue.Height = 0.0!
        Me.grpHeader_QValue.Name = "grpHeader_QValue"
        '
        'grpFooter_QValue
        '
        Me.grpFooter_QValue.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line24, Me.Line25, Me.Line27, Me.Line28, Me.Line29, Me.Line30, Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, Me.Line37, Me.Line51, Me.Line56, Me.Line57, Me.Label12, Me.txtQValue, Me.txtQRegType, Me.txtQRequired, Me.txtQOverPackType, Me.txtQPackageID, Me.Line79})
        Me.grpFooter_QValue.Height = 0.2083333!
        Me.grpFooter_QValue.Name = "grpFooter_QValue"
        '
        'Line24
        '
        Me.Line24.AnchorBottom = True
        Me.Line24.Height = 0.25!
        Me.Line24.Left = 9.348334!
        Me.Line24.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 0.0!
        Me.Line24.Width = 0.0!
        Me.Line24.X1 = 9.348334!
        Me.Line24.X2 = 9.348334!
        Me.Line24.Y1 = 0.0!
        Me.Line24.Y2 = 0.25!
        '
        'Line25
        '
        Me.Line25.AnchorBottom = True
        Me.Line25.Height = 0.1875!
        Me.Line25.Left = 10.5!
        Me.Line25.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 0.0!
        Me.Line25.Width = 0.0!
        Me.Line25.X1 = 10.5!
        Me.Line25.X2 = 10.5!
        Me.Line25.Y1 = 0.0!
        Me.Line25.Y2 = 0.1875!
        '
        'Line27
        '
        Me.Line27.AnchorBottom = True
        Me.Line27.Height = 0.1875!
        Me.Line27.Left = 8.647916!
        Me.Line27.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line27.LineWeight = 1.0!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 0.0!
        Me.Line27.Width = 0.0!
        Me.Line27.X1 = 8.647916!
        Me.Line27.X2 = 8.647916!
        Me.Line27.Y1 = 0.0!
        Me.Line27.Y2 = 0.1875!
        '
        'Line28
        '
        Me.Line28.AnchorBottom = True
        Me.Line28.Height = 0.1875!
        Me.Line28.Left = 7.82!
        Me.Line28.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line28.LineWeight = 1.0!
        Me.Line28.Name = "Line28"
        Me.Line28.Top = 0.0!
        Me.Line28.Width = 0.0!
        Me.Line28.X1 = 7.82!
        Me.Line28.X2 = 7.82!
        Me.Line28.Y1 = 0.0!
        Me.Line28.Y2 = 0.1875!
        '
        'Line29
        '
        Me.Line29.AnchorBottom = True
        Me.Line29.Height = 0.1875!
        Me.Line29.Left = 6.29!
        Me.Line29.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line29.LineWeight = 1.0!
        Me.Line29.Name = "Line29"
        Me.Line29.Top = 0.0!
        Me.Line29.Width = 0.0!
        Me.Line29.X1 = 6.29!
        Me.Line29.X2 = 6.29!
        Me.Line29.Y1 = 0.0!
        Me.Line29.Y2 = 0.1875!
        '
        'Line30
        '
        Me.Line30.AnchorBottom = True
        Me.Line30.Height = 0.1875!
        Me.Line30.Left = 5.9!
        Me.Line30.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line30.LineWeight = 1.0!
        Me.Line30.Name = "Line30"
        Me.Line30.Top = 0.0!
        Me.Line30.Width = 0.0!
        Me.Line30.X1 = 5.9!
        Me.Line30.X2 = 5.9!
        Me.Line30.Y1 = 0.0!
        Me.Line30.Y2 = 0.1875!
        '
        'Line31
        '
        Me.Line31.AnchorBottom = True
        Me.Line31.Height = 0.1875!
        Me.Line31.Left = 5.56!
        Me.Line31.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line31.LineWeight = 1.0!
        Me.Line31.Name = "Line31"
        Me.Line31.Top = 0.0!
        Me.Line31.Width = 0.0!
        Me.Line31.X1 = 5.56!
        Me.Line31.X2 = 5.56!
        Me.Line31.Y1 = 0.0!
        Me.Line31.Y2 = 0.1875!
        '
        'Line32
        '
        Me.Line32.AnchorBottom = True
        Me.Line32.Height = 0.1875!
        Me.Line32.Left = 5.19!
        Me.Line32.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line32.LineWeight = 1.0!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 0.0!
        Me.Line32.Width = 0.0!
        Me.Line32.X1 = 5.19!
        Me.Line32.X2 = 5.19!
        Me.Line32.Y1 = 0.0!
        Me.Line32.Y2 = 0.1875!
        '
        'Line33
        '
        Me.Line33.AnchorBottom = True
        Me.Line33.Height = 0.1875!
        Me.Line33.Left = 4.8!
        Me.Line33.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line33.LineWeight = 1.0!
        Me.Line33.Name = "Line33"
        Me.Line33.Top = 0.0!
        Me.Line33.Width = 0.0!
        Me.Line33.X1 = 4.8!
        Me.Line33.X2 = 4.8!
        Me.Line33.Y1 = 0.0!
        Me.Line33.Y2 = 0.1875!
        '
        'Line34
        '
        Me.Line34.AnchorBottom = True
        Me.Line34.Height = 0.1875!
        Me.Line34.Left = 4.49!
        Me.Line34.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line34.LineWeight = 1.0!
        Me.Line34.Name = "Line34"
        Me.Line34.Top = 0.0!
        Me.Line34.Width = 0.0!
        Me.Line34.X1 = 4.49!
        Me.Line34.X2 = 4.49!
        Me.Line34.Y1 = 0.0!
        Me.Line34.Y2 = 0.1875!
        '
        'Line35
        '
        Me.Line35.AnchorBottom = True
        Me.Line35.Height = 0.1875!
        Me.Line35.Left = 4.13!
        Me.Line35.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line35.LineWeight = 1.0!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 0.0!
        Me.Line35.Width = 0.0!
        Me.Line35.X1 = 4.13!
        Me.Line35.X2 = 4.13!
        Me.Line35.Y1 = 0.0!
        Me.Line35.Y2 = 0.1875!
        '
        'Line36
        '
        Me.Line36.AnchorBottom = True
        Me.Line36.Height = 0.1875!
        Me.Line36.Left = 2.77!
        Me.Line36.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line36.LineWeight = 1.0!
        Me.Line36.Name = "Line36"
        Me.Line36.Top = 0.0!
        Me.Line36.Width = 0.0!
        Me.Line36.X1 = 2.77!
        Me.Line36.X2 = 2.77!
        Me.Line36.Y1 = 0.0!
        Me.Line36.Y2 = 0.1875!
        '
        'Line37
        '
        Me.Line37.AnchorBottom = True
        Me.Line37.Height = 0.1875!
        Me.Line37.Left = 2.27!
        Me.Line37.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line37.LineWeight = 1.0!
        Me.Line37.Name = "Line37"
        Me.Line37.Top = 0.0!
        Me.Line37.Width = 0.0!
        Me.Line37.X1 = 2.27!
        Me.Line37.X2 = 2.27!
        Me.Line37.Y1 = 0.0!
        Me.Line37.Y2 = 0.1875!
        '
        'Line51
        '
        Me.Line51.AnchorBottom = True
        Me.Line51.Height = 0.1791666!
        Me.Line51.Left = 0.01041667!
        Me.Line51.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line51.LineWeight = 1.0!
        Me.Line51.Name = "Line51"
        Me.Line51.Top = 0.01041667!
        Me.Line51.Width = 0.0!
        Me.Line51.X1 = 0.01041667!
        Me.Line51.X2 = 0.01041667!
        Me.Line51.Y1 = 0.01041667!
        Me.Line51.Y2 = 0.1895833!
        '
        'Line56
        '
        Me.Line56.AnchorBottom = True
        Me.Line56.Height = 0.1875!
        Me.Line56.Left = 7.03!
        Me.Line56.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line56.LineWeight = 1.0!
        Me.Line56.Name = "Line56"
        Me.Line56.Top = 0.0!
        Me.Line56.Width = 0.0!
        Me.Line56.X1 = 7.03!
        Me.Line56.X2 = 7.03!
        Me.Line56.Y1 = 0.0!
        Me.Line56.Y2 = 0.1875!
        '
        'Line57
        '
        Me.Line57.AnchorBottom = True
        Me.Line57.Height = 0.1875!
        Me.Line57.Left = 7.39!
        Me.Line57.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line57.LineWeight = 1.0!
        Me.Line57.Name = "Line57"
        Me.Line57.Top = 0.0!
        Me.Line57.Width = 0.0!
        Me.Line57.X1 = 7.39!
        Me.Line57.X2 = 7.39!
        Me.Line57.Y1 = 0.0!
        Me.Line57.Y2 = 0.1875!
        '
        'Label12
        '
        Me.Label12.Height = 0.15!
        Me.Label12.HyperLink = ""
        Me.Label12.Left = 0.25!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 8pt; font-weight: bold; text-align: left"
        Me.Label12.Text = "Q="
        Me.Label12.Top = 0.0!
        Me.Label12.Width = 0.25!
        '
        'txtQValue
        '
        Me.txtQValue.Height = 0.15!
        Me.txtQValue.HyperLink = ""
        Me.txtQValue.Left = 0.4895833!
        Me.txtQValue.Name = "txtQValue"
        Me.txtQValue.Style = "font-size: 8pt; font-weight: bold; text-align: left"
        Me.txtQValue.Text = "0.4"
        Me.txtQValue.Top = 0.0!
        Me.txtQValue.Width = 0.25!
        '
        'txtQRegType
        '
        Me.txtQRegType.DataField = "RegType"
        Me.txtQRegType.Height = 0.1458333!
        Me.txtQRegType.Left = 3.5!
        Me.txtQRegType.Name = "txtQRegType"
        Me.txtQRegType.Style = "font-size: 8pt; text-align: left"
        Me.txtQRegType.Text = "ShipmentCount"
        Me.txtQRegType.Top = 0.01041667!
        Me.txtQRegType.Visible = False
        Me.txtQRegType.Width = 0.34375!
        '
        'txtQRequired
        '
        Me.txtQRequired.DataField = "QRequired"
        Me.txtQRequired.Height = 0.1458333!
        Me.txtQRequired.Left = 3.625!
        Me.txtQRequired.Name = "txtQRequired"
        Me.txtQRequired.Style = "font-size: 8pt; text-align: left"
        Me.txtQRequired.Text = "ShipmentCount"
        Me.txtQRequired.Top = 0.01041667!
        Me.txtQRequired.Visible = False
        Me.txtQRequired.Width = 0.34375!
        '
        'txtQOverPackType
        '
        Me.txtQOverPackType.DataField = "OverPackType"
        Me.txtQOverPackType.Height = 0.1458333!
        Me.txtQOverPackType.Left = 3.5625!
        Me.txtQOverPackType.Name = "txtQOverPackType"
        Me.txtQOverPackType.Style = "font-size: 8pt; text-align: left"
        Me.txtQOverPackType.Text = "ShipmentCount"
        Me.txtQOverPackType.Top = 0.07291666!
        Me.txtQOverPackType.Visible = False
        Me.txtQOverPackType.Width = 0.34375!
        '
        'txtQPackageID
        '
        Me.txtQPackageID.DataField = "PackageID"
        Me.txtQPackageID.Height = 0.1458333!
        Me.txtQPackageID.Left = 3.5!
        Me.txtQPackageID.Name = "txtQPackageID"
        Me.txtQPackageID.Style = "font-size: 8pt; text-align: left"
        Me.txtQPackageID.Text = "ShipmentCount"
        Me.txtQPackageID.Top = 0.07291666!
        Me.txtQPackageID.Visible = False
        Me.txtQPackageID.Width = 0.34375!
        '
        'Line79
        '
        Me.Line79.AnchorBottom = True
        Me.Line79.Height = 0.1875!
        Me.Line79.Left = 6.65!
        Me.Line79.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line79.LineWeight = 1.0!
        Me.Line79.Name = "Line79"
        Me.Line79.Top = 0.0!
        Me.Line79.Width = 0.0!
        Me.Line79.X1 = 6.65!
        Me.Line79.X2 = 6.65!
        Me.Line79.Y1 = 0.0!
        Me.Line79.Y2 = 0.1875!
        '
        'grpHeader_PackageID
        '
        Me.grpHeader_PackageID.DataField = "PackageID"
        Me.grpHeader_PackageID.Height = 0.0!
        Me.grpHeader_PackageID.Name = "grpHeader_PackageID"
        '
        'grpFooter_PackageID
        '
        Me.grpFooter_PackageID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtOverPackType, Me.Line60, Me.Line61, Me.Line62, Me.Line63, Me.Line64, Me.Line65, Me.Line66, Me.Line67, Me.Line68, Me.Line69, Me.Line70, Me.Line71, Me.Line72, Me.Line73, Me.Line74, Me.Line75, Me.txtShipmentCount, Me.Line78})
        Me.grpFooter_PackageID.Height = 0.1875!
        Me.grpFooter_PackageID.Name = "grpFooter_PackageID"
        '
        'txtOverPackType
        '
        Me.txtOverPackType.DataField = "OverPackType"
        Me.txtOverPackType.Height = 0.125!
        Me.txtOverPackType.Left = 0.25!
        Me.txtOverPackType.Name = "txtOverPackType"
        Me.txtOverPackType.Style = "font-size: 8pt; text-align: left"
        Me.txtOverPackType.Text = "OverPackType"
        Me.txtOverPackType.Top = 0.0!
        Me.txtOverPackType.Width = 2.0!
        '
        'Line60
        '
        Me.Line60.AnchorBottom = True
        Me.Line60.Height = 0.1791666!
        Me.Line60.Left = 0.01041667!
        Me.Line60.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line60.LineWeight = 1.0!
        Me.Line60.Name = "Line60"
        Me.Line60.Top = 0.01041667!
        Me.Line60.Width = 0.0!
        Me.Line60.X1 = 0.01041667!
        Me.Line60.X2 = 0.01041667!
        Me.Line60.Y1 = 0.01041667!
        Me.Line60.Y2 = 0.1895833!
        '
        'Line61
        '
        Me.Line61.AnchorBottom = True
        Me.Line61.Height = 0.1875!
        Me.Line61.Left = 2.27!
        Me.Line61.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line61.LineWeight = 1.0!
        Me.Line61.Name = "Line61"
        Me.Line61.Top = 0.0!
        Me.Line61.Width = 0.0!
        Me.Line61.X1 = 2.27!
        Me.Line61.X2 = 2.27!
        Me.Line61.Y1 = 0.0!
        Me.Line61.Y2 = 0.1875!
        '
        'Line62
        '
        Me.Line62.AnchorBottom = True
        Me.Line62.Height = 0.1875!
        Me.Line62.Left = 2.77!
        Me.Line62.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line62.LineWeight = 1.0!
        Me.Line62.Name = "Line62"
        Me.Line62.Top = 0.0!
        Me.Line62.Width = 0.0!
        Me.Line62.X1 = 2.77!
        Me.Line62.X2 = 2.77!
        Me.Line62.Y1 = 0.0!
        Me.Line62.Y2 = 0.1875!
        '
        'Line63
        '
        Me.Line63.AnchorBottom = True
        Me.Line63.Height = 0.1875!
        Me.Line63.Left = 4.13!
        Me.Line63.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line63.LineWeight = 1.0!
        Me.Line63.Name = "Line63"
        Me.Line63.Top = 0.0!
        Me.Line63.Width = 0.0!
        Me.Line63.X1 = 4.13!
        Me.Line63.X2 = 4.13!
        Me.Line63.Y1 = 0.0!
        Me.Line63.Y2 = 0.1875!
        '
        'Line64
        '
        Me.Line64.AnchorBottom = True
        Me.Line64.Height = 0.1875!
        Me.Line64.Left = 4.49!
        Me.Line64.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line64.LineWeight = 1.0!
        Me.Line64.Name = "Line64"
        Me.Line64.Top = 0.0!
        Me.Line64.Width = 0.0!
        Me.Line64.X1 = 4.49!
        Me.Line64.X2 = 4.49!
        Me.Line64.Y1 = 0.0!
        Me.Line64.Y2 = 0.1875!
        '
        'Line65
        '
        Me.Line65.AnchorBottom = True
        Me.Line65.Height = 0.1875!
        Me.Line65.Left = 4.8!
        Me.Line65.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line65.LineWeight = 1.0!
        Me.Line65.Name = "Line65"
        Me.Line65.Top = 0.0!
        Me.Line65.Width = 0.0!
        Me.Line65.X1 = 4.8!
        Me.Line65.X2 = 4.8!
        Me.Line65.Y1 = 0.0!
        Me.Line65.Y2 = 0.1875!
        '
        'Line66
        '
        Me.Line66.AnchorBottom = True
        Me.Line66.Height = 0.1875!
        Me.Line66.Left = 5.19!
        Me.Line66.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line66.LineWeight = 1.0!
        Me.Line66.Name = "Line66"
        Me.Line66.Top = 0.0!
        Me.Line66.Width = 0.0!
        Me.Line66.X1 = 5.19!
        Me.Line66.X2 = 5.19!
        Me.Line66.Y1 = 0.0!
        Me.Line66.Y2 = 0.1875!
        '
        'Line67
        '
        Me.Line67.AnchorBottom = True
        Me.Line67.Height = 0.1875!
        Me.Line67.Left = 5.56!
        Me.Line67.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line67.LineWeight = 1.0!
        Me.Line67.Name = "Line67"
        Me.Line67.Top = 0.0!
        Me.Line67.Width = 0.0!
        Me.Line67.X1 = 5.56!
        Me.Line67.X2 = 5.56!
        Me.Line67.Y1 = 0.0!
        Me.Line67.Y2 = 0.1875!
        '
        'Line68
        '
        Me.Line68.AnchorBottom = True
        Me.Line68.Height = 0.1875!
        Me.Line68.Left = 5.9!
        Me.Line68.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line68.LineWeight = 1.0!
        Me.Line68.Name = "Line68"
        Me.Line68.Top = 0.0!
        Me.Line68.Width = 0.0!
        Me.Line68.X1 = 5.9!
        Me.Line68.X2 = 5.9!
        Me.Line68.Y1 = 0.0!
        Me.Line68.Y2 = 0.1875!
        '
        'Line69
        '
        Me.Line69.AnchorBottom = True
        Me.Line69.Height = 0.1875!
        Me.Line69.Left = 6.29!
        Me.Line69.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line69.LineWeight = 1.0!
        Me.Line69.Name = "Line69"
        Me.Line69.Top = 0.0!
        Me.Line69.Width = 0.0!
        Me.Line69.X1 = 6.29!
        Me.Line69.X2 = 6.29!
        Me.Line69.Y1 = 0.0!
        Me.Line69.Y2 = 0.1875!
        '
        'Line70
        '
        Me.Line70.AnchorBottom = True
        Me.Line70.Height = 0.1875!
        Me.Line70.Left = 7.03!
        Me.Line70.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line70.LineWeight = 1.0!
        Me.Line70.Name = "Line70"
        Me.Line70.Top = 0.0!
        Me.Line70.Width = 0.0!
        Me.Line70.X1 = 7.03!
        Me.Line70.X2 = 7.03!
        Me.Line70.Y1 = 0.0!
        Me.Line70.Y2 = 0.1875!
        '
        'Line71
        '
        Me.Line71.AnchorBottom = True
        Me.Line71.Height = 0.1875!
        Me.Line71.Left = 7.39!
        Me.Line71.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line71.LineWeight = 1.0!
        Me.Line71.Name = "Line71"
        Me.Line71.Top = 0.0!
        Me.Line71.Width = 0.0!
        Me.Line71.X1 = 7.39!
        Me.Line71.X2 = 7.39!
        Me.Line71.Y1 = 0.0!
        Me.Line71.Y2 = 0.1875!
        '
        'Line72
        '
        Me.Line72.AnchorBottom = True
        Me.Line72.Height = 0.1875!
        Me.Line72.Left = 7.82!
        Me.Line72.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line72.LineWeight = 1.0!
        Me.Line72.Name = "Line72"
        Me.Line72.Top = 0.0!
        Me.Line72.Width = 0.0!
        Me.Line72.X1 = 7.82!
        Me.Line72.X2 = 7.82!
        Me.Line72.Y1 = 0.0!
        Me.Line72.Y2 = 0.1875!
        '
        'Line73
        '
        Me.Line73.AnchorBottom = True
        Me.Line73.Height = 0.1875!
        Me.Line73.Left = 8.647916!
        Me.Line73.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line73.LineWeight = 1.0!
        Me.Line73.Name = "Line73"
        Me.Line73.Top = 0.0!
        Me.Line73.Width = 0.0!
        Me.Line73.X1 = 8.647916!
        Me.Line73.X2 = 8.647916!
        Me.Line73.Y1 = 0.0!
        Me.Line73.Y2 = 0.1875!
        '
        'Line74
        '
        Me.Line74.AnchorBottom = True
        Me.Line74.Height = 0.25!
        Me.Line74.Left = 9.348334!
        Me.Line74.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line74.LineWeight = 1.0!
        Me.Line74.Name = "Line74"
        Me.Line74.Top = 0.0!
        Me.Line74.Width = 0.0!
        Me.Line74.X1 = 9.348334!
        Me.Line74.X2 = 9.348334!
        Me.Line74.Y1 = 0.0!
        Me.Line74.Y2 = 0.25!
        '
        'Line75
        '
        Me.Line75.AnchorBottom = True
        Me.Line75.Height = 0.1875!
        Me.Line75.Left = 10.5!
        Me.Line75.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line75.LineWeight = 1.0!
        Me.Line75.Name = "Line75"
        Me.Line75.Top = 0.0!
        Me.Line75.Width = 0.0!
        Me.Line75.X1 = 10.5!
        Me.Line75.X2 = 10.5!
        Me.Line75.Y1 = 0.0!
        Me.Line75.Y2 = 0.1875!
        '
        'txtShipmentCount
        '
        Me.txtShipmentCount.DataField = "ShipmentCount"
        Me.txtShipmentCount.Height = 0.1458333!
        Me.txtShipmentCount.Left = 3.625!
        Me.txtShipmentCount.Name = "txtShipmentCount"
        Me.txtShipmentCount.Style = "font-size: 8pt; text-align: left"
        Me.txtShipmentCount.Text = "ShipmentCount"
        Me.txtShipmentCount.Top = 0.0!
        Me.txtShipmentCount.Visible = False
        Me.txtShipmentCount.Width = 0.34375!
        '
        'Line78
        '
        Me.Line78.AnchorBottom = True
        Me.Line78.Height = 0.1875!
        Me.Line78.Left = 6.65!
        Me.Line78.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line78.LineWeight = 1.0!
        Me.Line78.Name = "Line78"
        Me.Line78.Top = 0.0!
        Me.Line78.Width = 0.0!
        Me.Line78.X1 = 6.65!
        Me.Line78.X2 = 6.65!
        Me.Line78.Y1 = 0.0!
        Me.Line78.Y2 = 0.1875!
        '
        'UPSEndOfDay950
        '
        Me.MasterReport = False
        XmlDataSource1.FileURL = "C:\Inetpub\wwwroot\HazWeb\Reports\Data\EndOfDay.xml"
        XmlDataSource1.RecordsetPattern = "//UPSEndOfDayData"
        Me.DataSource = XmlDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Gutter = 0.25!
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.1!
        Me.PageSettings.Margins.Right = 0.1!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.53333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.grpHeader_ShipmentID)
        Me.Sections.Add(Me.grpHeader_OverPackID)
        Me.Sections.Add(Me.grpHeader_QValue)
        Me.Sections.Add(Me.grpHeader_PackageID)
        Me.Sections.Add(Me.Section7)
        Me.Sections.Add(Me.grpFooter_PackageID)
        Me.Sections.Add(Me.grpFooter_QValue)
        Me.Sections.Add(Me.grpFooter_OverPackID)
        Me.Sections.Add(Me.grpFooter_ShipmentID)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fon" &
            "t-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPackingInstructions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGround, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt3Day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt2Day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIATA35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIATA12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargoCFR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargoIATA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIATANextDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotPackages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotGround, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotNextDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTot3Day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTot2Day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotIATA12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotIATA35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotCargoCFR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotCargoIATA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotIATANextDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipperName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumOverPacks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQRegType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQOverPackType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQPackageID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipmentCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
