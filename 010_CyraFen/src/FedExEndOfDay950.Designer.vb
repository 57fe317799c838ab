Option Strict Off
Option Explicit On

Partial Public Class FedExEndOfDay950
    Inherits GrapeCity.ActiveReports.SectionReport
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FedExEndOfDay950))
        Dim XmlDataSource1 As GrapeCity.ActiveReports.Data.XMLDataSource = New GrapeCity.ActiveReports.Data.XMLDataSource
        Me.Section7 = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtQtyAndUnits = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtSubsidiaryLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtDOTName = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtCountAndType = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtFedExShipperName = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtUNNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line2Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line6Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line7Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line10Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line11Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line3Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line55 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.txtClass = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtPackGroup = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtLabels = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtCustomerCityStateZip = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.txtEmergencyNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.Box1 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Text2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line53 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.Text22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Text29 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.txtPageNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtMaxPages = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.grpHeader_ShipmentID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
        Me.Line2Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line6Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line7Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line9Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line10Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line11Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line12Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line13Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line3Section9 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.grpFooter_ShipmentID = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.grpHeader_OverPackID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
        Me.grpFooter_OverPackID = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
        Me.txtOverPackID = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtNumOverPacks = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line39 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line40 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line45 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line46 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line47 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line48 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line49 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line50 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line52 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line59 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.grpHeader_QValue = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
        Me.grpFooter_QValue = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line32 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line34 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line35 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line36 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line37 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line51 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line57 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtQValue = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtQRegType = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtQRequired = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtQOverPackType = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtQPackageID = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.grpHeader_PackageID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
        Me.grpFooter_PackageID = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
        Me.Line60 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line61 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line62 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line63 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line64 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line65 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line66 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line71 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line73 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line75 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.txtOverPackType = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtShipmentCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQtyAndUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubsidiaryLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDOTName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountAndType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPackGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCityStateZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Section7.ColumnSpacing = 0!
        Me.Section7.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtName, Me.txtQtyAndUnits, Me.txtSubsidiaryLabel, Me.txtDOTName, Me.txtCountAndType, Me.txtFedExShipperName, Me.txtUNNum, Me.Line2Section7, Me.Line6Section7, Me.Line7Section7, Me.Line9Section7, Me.Line10Section7, Me.Line11Section7, Me.Line3Section7, Me.Line17, Me.Line18, Me.Line55, Me.txtClass, Me.txtPackGroup, Me.txtLabels, Me.txtAddress2, Me.txtCustomerCityStateZip, Me.Line3, Me.Line8, Me.Line12, Me.Line13, Me.txtEmergencyNum})
        Me.Section7.Height = 0.5208333!
        Me.Section7.KeepTogether = True
        Me.Section7.Name = "Section7"
        '
        'txtName
        '
        Me.txtName.CanGrow = False
        Me.txtName.DataField = "Name"
        Me.txtName.Height = 0.15!
        Me.txtName.Left = 7.156!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-size: 8pt; text-align: left"
        Me.txtName.Text = "Name"
        Me.txtName.Top = 0.01!
        Me.txtName.Width = 1.625!
        '
        'txtQtyAndUnits
        '
        Me.txtQtyAndUnits.DataField = "QtyAndUnits"
        Me.txtQtyAndUnits.Height = 0.1875!
        Me.txtQtyAndUnits.Left = 5.25!
        Me.txtQtyAndUnits.Name = "txtQtyAndUnits"
        Me.txtQtyAndUnits.Style = "font-size: 8pt; text-align: center"
        Me.txtQtyAndUnits.Text = "QtyAndUnits"
        Me.txtQtyAndUnits.Top = 0!
        Me.txtQtyAndUnits.Width = 0.4375!
        '
        'txtSubsidiaryLabel
        '
        Me.txtSubsidiaryLabel.DataField = "SubsidiaryLabel"
        Me.txtSubsidiaryLabel.Height = 0.1875!
        Me.txtSubsidiaryLabel.Left = 4.125!
        Me.txtSubsidiaryLabel.Name = "txtSubsidiaryLabel"
        Me.txtSubsidiaryLabel.Style = "font-size: 8pt; text-align: left"
        Me.txtSubsidiaryLabel.Text = "SubsidiaryLabel"
        Me.txtSubsidiaryLabel.Top = 0!
        Me.txtSubsidiaryLabel.Visible = False
        Me.txtSubsidiaryLabel.Width = 0.5625!
        '
        'txtDOTName
        '
        Me.txtDOTName.DataField = "DOTName"
        Me.txtDOTName.Height = 0.1875!
        Me.txtDOTName.Left = 1.75!
        Me.txtDOTName.Name = "txtDOTName"
        Me.txtDOTName.Style = "font-size: 8pt; text-align: left"
        Me.txtDOTName.Text = "DOTName"
        Me.txtDOTName.Top = 0!
        Me.txtDOTName.Width = 2.3125!
        '
        'txtCountAndType
        '
        Me.txtCountAndType.Height = 0.1875!
        Me.txtCountAndType.Left = 0.0625!
        Me.txtCountAndType.Name = "txtCountAndType"
        Me.txtCountAndType.Style = "font-size: 8pt; text-align: left"
        Me.txtCountAndType.Text = "CountAndType"
        Me.txtCountAndType.Top = 0!
        Me.txtCountAndType.Width = 1.0625!
        '
        'txtFedExShipperName
        '
        Me.txtFedExShipperName.DataField = "FedExShipperName"
        Me.txtFedExShipperName.Height = 0.1875!
        Me.txtFedExShipperName.Left = 8.875!
        Me.txtFedExShipperName.Name = "txtFedExShipperName"
        Me.txtFedExShipperName.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName.Text = "FedExShipperName"
        Me.txtFedExShipperName.Top = 0!
        Me.txtFedExShipperName.Width = 1.5625!
        '
        'txtUNNum
        '
        Me.txtUNNum.DataField = "UNNum"
        Me.txtUNNum.Height = 0.1875!
        Me.txtUNNum.Left = 1.125!
        Me.txtUNNum.Name = "txtUNNum"
        Me.txtUNNum.Style = "font-size: 8pt; text-align: center"
        Me.txtUNNum.Text = "UNNum"
        Me.txtUNNum.Top = 0!
        Me.txtUNNum.Width = 0.5625!
        '
        'Line2Section7
        '
        Me.Line2Section7.Height = 0.1875!
        Me.Line2Section7.Left = 1.13!
        Me.Line2Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2Section7.LineWeight = 1!
        Me.Line2Section7.Name = "Line2Section7"
        Me.Line2Section7.Top = 0!
        Me.Line2Section7.Width = 0!
        Me.Line2Section7.X1 = 1.13!
        Me.Line2Section7.X2 = 1.13!
        Me.Line2Section7.Y1 = 0!
        Me.Line2Section7.Y2 = 0.1875!
        '
        'Line6Section7
        '
        Me.Line6Section7.Height = 0.1875!
        Me.Line6Section7.Left = 1.72!
        Me.Line6Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line6Section7.LineWeight = 1!
        Me.Line6Section7.Name = "Line6Section7"
        Me.Line6Section7.Top = 0!
        Me.Line6Section7.Width = 0!
        Me.Line6Section7.X1 = 1.72!
        Me.Line6Section7.X2 = 1.72!
        Me.Line6Section7.Y1 = 0!
        Me.Line6Section7.Y2 = 0.1875!
        '
        'Line7Section7
        '
        Me.Line7Section7.Height = 0.1875!
        Me.Line7Section7.Left = 4.13!
        Me.Line7Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line7Section7.LineWeight = 1!
        Me.Line7Section7.Name = "Line7Section7"
        Me.Line7Section7.Top = 0!
        Me.Line7Section7.Width = 0!
        Me.Line7Section7.X1 = 4.13!
        Me.Line7Section7.X2 = 4.13!
        Me.Line7Section7.Y1 = 0!
        Me.Line7Section7.Y2 = 0.1875!
        '
        'Line9Section7
        '
        Me.Line9Section7.Height = 0.1875!
        Me.Line9Section7.Left = 4.75!
        Me.Line9Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line9Section7.LineWeight = 1!
        Me.Line9Section7.Name = "Line9Section7"
        Me.Line9Section7.Top = 0!
        Me.Line9Section7.Width = 0!
        Me.Line9Section7.X1 = 4.75!
        Me.Line9Section7.X2 = 4.75!
        Me.Line9Section7.Y1 = 0!
        Me.Line9Section7.Y2 = 0.1875!
        '
        'Line10Section7
        '
        Me.Line10Section7.Height = 0.1875!
        Me.Line10Section7.Left = 5.25!
        Me.Line10Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line10Section7.LineWeight = 1!
        Me.Line10Section7.Name = "Line10Section7"
        Me.Line10Section7.Top = 0!
        Me.Line10Section7.Width = 0!
        Me.Line10Section7.X1 = 5.25!
        Me.Line10Section7.X2 = 5.25!
        Me.Line10Section7.Y1 = 0!
        Me.Line10Section7.Y2 = 0.1875!
        '
        'Line11Section7
        '
        Me.Line11Section7.Height = 0.1875!
        Me.Line11Section7.Left = 5.69!
        Me.Line11Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line11Section7.LineWeight = 1!
        Me.Line11Section7.Name = "Line11Section7"
        Me.Line11Section7.Top = 0!
        Me.Line11Section7.Width = 0!
        Me.Line11Section7.X1 = 5.69!
        Me.Line11Section7.X2 = 5.69!
        Me.Line11Section7.Y1 = 0!
        Me.Line11Section7.Y2 = 0.1875!
        '
        'Line3Section7
        '
        Me.Line3Section7.Height = 0.2!
        Me.Line3Section7.Left = 8.83!
        Me.Line3Section7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3Section7.LineWeight = 1!
        Me.Line3Section7.Name = "Line3Section7"
        Me.Line3Section7.Top = 0!
        Me.Line3Section7.Width = 0!
        Me.Line3Section7.X1 = 8.83!
        Me.Line3Section7.X2 = 8.83!
        Me.Line3Section7.Y1 = 0!
        Me.Line3Section7.Y2 = 0.2!
        '
        'Line17
        '
        Me.Line17.Height = 0.2!
        Me.Line17.Left = 0.006944418!
        Me.Line17.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line17.LineWeight = 1!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0!
        Me.Line17.Width = 0!
        Me.Line17.X1 = 0.006944418!
        Me.Line17.X2 = 0.006944418!
        Me.Line17.Y1 = 0!
        Me.Line17.Y2 = 0.2!
        '
        'Line18
        '
        Me.Line18.Height = 0.2!
        Me.Line18.Left = 10.49652!
        Me.Line18.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line18.LineWeight = 1!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0!
        Me.Line18.Width = 0!
        Me.Line18.X1 = 10.49652!
        Me.Line18.X2 = 10.49652!
        Me.Line18.Y1 = 0!
        Me.Line18.Y2 = 0.2!
        '
        'Line55
        '
        Me.Line55.Height = 0.2!
        Me.Line55.Left = 7.15!
        Me.Line55.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line55.LineWeight = 1!
        Me.Line55.Name = "Line55"
        Me.Line55.Top = 0!
        Me.Line55.Width = 0!
        Me.Line55.X1 = 7.15!
        Me.Line55.X2 = 7.15!
        Me.Line55.Y1 = 0!
        Me.Line55.Y2 = 0.2!
        '
        'txtClass
        '
        Me.txtClass.DataField = "Class"
        Me.txtClass.Height = 0.1875!
        Me.txtClass.Left = 4.145833!
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Style = "font-size: 8pt; text-align: center"
        Me.txtClass.Text = "Class"
        Me.txtClass.Top = 0!
        Me.txtClass.Width = 0.5625!
        '
        'txtPackGroup
        '
        Me.txtPackGroup.DataField = "PackGroup"
        Me.txtPackGroup.Height = 0.1875!
        Me.txtPackGroup.Left = 4.75!
        Me.txtPackGroup.Name = "txtPackGroup"
        Me.txtPackGroup.Style = "font-size: 8pt; text-align: center"
        Me.txtPackGroup.Text = "PackGroup"
        Me.txtPackGroup.Top = 0!
        Me.txtPackGroup.Width = 0.4375!
        '
        'txtLabels
        '
        Me.txtLabels.DataField = "Labels"
        Me.txtLabels.Height = 0.1875!
        Me.txtLabels.Left = 5.708333!
        Me.txtLabels.Name = "txtLabels"
        Me.txtLabels.Style = "font-size: 8pt; text-align: left"
        Me.txtLabels.Text = "Labels"
        Me.txtLabels.Top = 0!
        Me.txtLabels.Width = 1.375!
        '
        'txtAddress2
        '
        Me.txtAddress2.DataField = "Address"
        Me.txtAddress2.Height = 0.15!
        Me.txtAddress2.Left = 7.1875!
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Style = "font-size: 8pt; text-align: left"
        Me.txtAddress2.Text = "Address"
        Me.txtAddress2.Top = 0.1875!
        Me.txtAddress2.Width = 1.625!
        '
        'txtCustomerCityStateZip
        '
        Me.txtCustomerCityStateZip.DataField = "City"
        Me.txtCustomerCityStateZip.Height = 0.15!
        Me.txtCustomerCityStateZip.Left = 7.1875!
        Me.txtCustomerCityStateZip.Name = "txtCustomerCityStateZip"
        Me.txtCustomerCityStateZip.Style = "font-size: 8pt; text-align: left"
        Me.txtCustomerCityStateZip.Text = "CityStateZip"
        Me.txtCustomerCityStateZip.Top = 0.3645833!
        Me.txtCustomerCityStateZip.Width = 1.625!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 1.75!
        Me.Line3.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dash
        Me.Line3.LineWeight = 1!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.13875!
        Me.Line3.Width = 2.3125!
        Me.Line3.X1 = 1.75!
        Me.Line3.X2 = 4.0625!
        Me.Line3.Y1 = 0.13875!
        Me.Line3.Y2 = 0.13875!
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 7.1875!
        Me.Line8.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dash
        Me.Line8.LineWeight = 1!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.1666667!
        Me.Line8.Width = 1.625!
        Me.Line8.X1 = 7.1875!
        Me.Line8.X2 = 8.8125!
        Me.Line8.Y1 = 0.1666667!
        Me.Line8.Y2 = 0.1666667!
        '
        'Line12
        '
        Me.Line12.Height = 0!
        Me.Line12.Left = 7.1875!
        Me.Line12.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dash
        Me.Line12.LineWeight = 1!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.3541667!
        Me.Line12.Width = 1.625!
        Me.Line12.X1 = 7.1875!
        Me.Line12.X2 = 8.8125!
        Me.Line12.Y1 = 0.3541667!
        Me.Line12.Y2 = 0.3541667!
        '
        'Line13
        '
        Me.Line13.Height = 0!
        Me.Line13.Left = 1.75!
        Me.Line13.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dash
        Me.Line13.LineWeight = 1!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0.2770833!
        Me.Line13.Width = 2.31!
        Me.Line13.X1 = 1.75!
        Me.Line13.X2 = 4.06!
        Me.Line13.Y1 = 0.2770833!
        Me.Line13.Y2 = 0.2770833!
        '
        'txtEmergencyNum
        '
        Me.txtEmergencyNum.DataField = "EmergencyNum"
        Me.txtEmergencyNum.Height = 0.1875!
        Me.txtEmergencyNum.Left = 8.875!
        Me.txtEmergencyNum.Name = "txtEmergencyNum"
        Me.txtEmergencyNum.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum.Text = "EmergencyNum2"
        Me.txtEmergencyNum.Top = 0.1875!
        Me.txtEmergencyNum.Visible = False
        Me.txtEmergencyNum.Width = 1.5625!
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Box1, Me.Text2, Me.Text3, Me.Text8, Me.Text9, Me.Text11, Me.Text13, Me.Text14, Me.Text12, Me.Text16, Me.Text1, Me.Line2, Me.Line6, Me.Line7, Me.Line9, Me.Line10, Me.Line11, Me.Line26, Me.Line53, Me.Picture1, Me.Label14})
        Me.PageHeader.Height = 1.604167!
        Me.PageHeader.Name = "PageHeader"
        '
        'Box1
        '
        Me.Box1.Height = 0.53!
        Me.Box1.Left = 0!
        Me.Box1.Name = "Box1"
        Me.Box1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Box1.Top = 1.0625!
        Me.Box1.Width = 10.5!
        '
        'Text2
        '
        Me.Text2.Height = 0.25!
        Me.Text2.HyperLink = ""
        Me.Text2.Left = 0.6979167!
        Me.Text2.Name = "Text2"
        Me.Text2.Style = "font-size: 8pt; font-weight: bold; text-align: center"
        Me.Text2.Text = "HAZARDOUS MATERIALS CERTIFICATION"
        Me.Text2.Top = 0.5416667!
        Me.Text2.Width = 1.625!
        '
        'Text3
        '
        Me.Text3.Height = 0.4375!
        Me.Text3.HyperLink = ""
        Me.Text3.Left = 0.1875!
        Me.Text3.Name = "Text3"
        Me.Text3.Style = "font-size: 8pt; text-align: center"
        Me.Text3.Text = "Number and Type of Packaging"
        Me.Text3.Top = 1.09375!
        Me.Text3.Width = 0.6875!
        '
        'Text8
        '
        Me.Text8.Height = 0.4375!
        Me.Text8.HyperLink = ""
        Me.Text8.Left = 1.145833!
        Me.Text8.Name = "Text8"
        Me.Text8.Style = "font-size: 8pt; text-align: center"
        Me.Text8.Text = "IDENTIFI- CATION NUMBER"
        Me.Text8.Top = 1.09375!
        Me.Text8.Width = 0.5625!
        '
        'Text9
        '
        Me.Text9.Height = 0.5!
        Me.Text9.HyperLink = ""
        Me.Text9.Left = 1.75!
        Me.Text9.Name = "Text9"
        Me.Text9.Style = "font-size: 8pt; text-align: center"
        Me.Text9.Text = "D.O.T. SHIPPING NAME OF MATERIAL (Additional entries if applicable)"
        Me.Text9.Top = 1.083333!
        Me.Text9.Width = 2.3125!
        '
        'Text11
        '
        Me.Text11.Height = 0.5!
        Me.Text11.HyperLink = ""
        Me.Text11.Left = 4.15625!
        Me.Text11.Name = "Text11"
        Me.Text11.Style = "font-size: 7pt; text-align: center"
        Me.Text11.Text = "HAZARD CLASS OR DIVISION NUMBER"
        Me.Text11.Top = 1.083333!
        Me.Text11.Width = 0.5625!
        '
        'Text13
        '
        Me.Text13.Height = 0.4375!
        Me.Text13.HyperLink = ""
        Me.Text13.Left = 4.78125!
        Me.Text13.Name = "Text13"
        Me.Text13.Style = "font-size: 7pt; text-align: center"
        Me.Text13.Text = "PACK- ING GROUP"
        Me.Text13.Top = 1.09375!
        Me.Text13.Width = 0.4375!
        '
        'Text14
        '
        Me.Text14.Height = 0.375!
        Me.Text14.HyperLink = ""
        Me.Text14.Left = 5.25!
        Me.Text14.Name = "Text14"
        Me.Text14.Style = "font-size: 7pt; text-align: center"
        Me.Text14.Text = "WEIGHT"
        Me.Text14.Top = 1.09375!
        Me.Text14.Width = 0.4375!
        '
        'Text12
        '
        Me.Text12.Height = 0.4375!
        Me.Text12.HyperLink = ""
        Me.Text12.Left = 5.6875!
        Me.Text12.Name = "Text12"
        Me.Text12.Style = "font-size: 8pt; text-align: center"
        Me.Text12.Text = "TYPE DOT LABEL(S),LTD QTY,SPECIAL PERMIT,OR REQUIRED INFORMATION"
        Me.Text12.Top = 1.104167!
        Me.Text12.Width = 1.4375!
        '
        'Text16
        '
        Me.Text16.Height = 0.5!
        Me.Text16.HyperLink = ""
        Me.Text16.Left = 7.333333!
        Me.Text16.Name = "Text16"
        Me.Text16.Style = "font-size: 8pt; text-align: center"
        Me.Text16.Text = "RECEIVER'S NAME CITY & STATE (Abbreviations permitted)"
        Me.Text16.Top = 1.104167!
        Me.Text16.Width = 1.3125!
        '
        'Text1
        '
        Me.Text1.Height = 0.4375!
        Me.Text1.HyperLink = ""
        Me.Text1.Left = 9.09375!
        Me.Text1.Name = "Text1"
        Me.Text1.Style = "font-size: 8pt; text-align: center"
        Me.Text1.Text = "TRK # SHIPPER NAME EMERGENCY CONTACT NUMBER"
        Me.Text1.Top = 1.104167!
        Me.Text1.Width = 1.125!
        '
        'Line2
        '
        Me.Line2.Height = 0.53125!
        Me.Line2.Left = 1.125!
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2.LineWeight = 1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.0625!
        Me.Line2.Width = 0!
        Me.Line2.X1 = 1.125!
        Me.Line2.X2 = 1.125!
        Me.Line2.Y1 = 1.0625!
        Me.Line2.Y2 = 1.59375!
        '
        'Line6
        '
        Me.Line6.Height = 0.5625!
        Me.Line6.Left = 1.71875!
        Me.Line6.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line6.LineWeight = 1!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.0625!
        Me.Line6.Width = 0!
        Me.Line6.X1 = 1.71875!
        Me.Line6.X2 = 1.71875!
        Me.Line6.Y1 = 1.0625!
        Me.Line6.Y2 = 1.625!
        '
        'Line7
        '
        Me.Line7.Height = 0.520833!
        Me.Line7.Left = 4.125!
        Me.Line7.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line7.LineWeight = 1!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 1.0625!
        Me.Line7.Width = 0!
        Me.Line7.X1 = 4.125!
        Me.Line7.X2 = 4.125!
        Me.Line7.Y1 = 1.0625!
        Me.Line7.Y2 = 1.583333!
        '
        'Line9
        '
        Me.Line9.Height = 0.53125!
        Me.Line9.Left = 4.75!
        Me.Line9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line9.LineWeight = 1!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 1.0625!
        Me.Line9.Width = 0!
        Me.Line9.X1 = 4.75!
        Me.Line9.X2 = 4.75!
        Me.Line9.Y1 = 1.0625!
        Me.Line9.Y2 = 1.59375!
        '
        'Line10
        '
        Me.Line10.Height = 0.53125!
        Me.Line10.Left = 5.25!
        Me.Line10.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line10.LineWeight = 1!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 1.0625!
        Me.Line10.Width = 0!
        Me.Line10.X1 = 5.25!
        Me.Line10.X2 = 5.25!
        Me.Line10.Y1 = 1.0625!
        Me.Line10.Y2 = 1.59375!
        '
        'Line11
        '
        Me.Line11.Height = 0.541667!
        Me.Line11.Left = 5.6875!
        Me.Line11.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line11.LineWeight = 1!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 1.0625!
        Me.Line11.Width = 0!
        Me.Line11.X1 = 5.6875!
        Me.Line11.X2 = 5.6875!
        Me.Line11.Y1 = 1.0625!
        Me.Line11.Y2 = 1.604167!
        '
        'Line26
        '
        Me.Line26.Height = 0.53125!
        Me.Line26.Left = 8.83!
        Me.Line26.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line26.LineWeight = 1!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 1.0625!
        Me.Line26.Width = 0!
        Me.Line26.X1 = 8.83!
        Me.Line26.X2 = 8.83!
        Me.Line26.Y1 = 1.0625!
        Me.Line26.Y2 = 1.59375!
        '
        'Line53
        '
        Me.Line53.Height = 0.5433331!
        Me.Line53.Left = 7.149167!
        Me.Line53.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line53.LineWeight = 1!
        Me.Line53.Name = "Line53"
        Me.Line53.Top = 1.0625!
        Me.Line53.Width = 0!
        Me.Line53.X1 = 7.149167!
        Me.Line53.X2 = 7.149167!
        Me.Line53.Y1 = 1.0625!
        Me.Line53.Y2 = 1.605833!
        '
        'Picture1
        '
        Me.Picture1.Height = 0.4375!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Left = 0.6979167!
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Top = 0.05208333!
        Me.Picture1.Width = 1.125!
        '
        'Label14
        '
        Me.Label14.Height = 0.25!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 8pt"
        Me.Label14.Text = "OP-950A 3/2010"
        Me.Label14.Top = 0.78125!
        Me.Label14.Width = 0.5625!
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text22, Me.Text29, Me.txtEmployeeName, Me.txtPage, Me.Line4, Me.txtPageNumber, Me.txtMaxPages, Me.Label3})
        Me.PageFooter.Height = 0.9375!
        Me.PageFooter.Name = "PageFooter"
        '
        'Text22
        '
        Me.Text22.Height = 0.6875!
        Me.Text22.HyperLink = ""
        Me.Text22.Left = 0!
        Me.Text22.Name = "Text22"
        Me.Text22.Style = "font-size: 8pt; text-align: left"
        Me.Text22.Text = resources.GetString("Text22.Text")
        Me.Text22.Top = 0!
        Me.Text22.Width = 7.0625!
        '
        'Text29
        '
        Me.Text29.Height = 0.1875!
        Me.Text29.HyperLink = ""
        Me.Text29.Left = 7!
        Me.Text29.Name = "Text29"
        Me.Text29.Style = "font-size: 8pt; font-weight: normal; text-align: right"
        Me.Text29.Text = "SIGNATURE"
        Me.Text29.Top = 0.375!
        Me.Text29.Width = 0.8125!
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.CanGrow = False
        Me.txtEmployeeName.Height = 0.1875!
        Me.txtEmployeeName.Left = 7.875!
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Style = "font-weight: bold; text-align: left"
        Me.txtEmployeeName.Text = "EmployeeName"
        Me.txtEmployeeName.Top = 0.375!
        Me.txtEmployeeName.Width = 2.625!
        '
        'txtPage
        '
        Me.txtPage.CanGrow = False
        Me.txtPage.DataField = "'= [@PageOfPages]"
        Me.txtPage.Height = 0.125!
        Me.txtPage.Left = 9.0625!
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Style = "font-size: 8pt; text-align: left"
        Me.txtPage.Text = "PageOfPages"
        Me.txtPage.Top = 0.75!
        Me.txtPage.Width = 1.409722!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 7.875!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line4.LineWeight = 1!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.5625!
        Me.Line4.Width = 2.625!
        Me.Line4.X1 = 7.875!
        Me.Line4.X2 = 10.5!
        Me.Line4.Y1 = 0.5625!
        Me.Line4.Y2 = 0.5625!
        '
        'txtPageNumber
        '
        Me.txtPageNumber.Height = 0.2!
        Me.txtPageNumber.Left = 9.75!
        Me.txtPageNumber.Name = "txtPageNumber"
        Me.txtPageNumber.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtPageNumber.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageNumber.Text = "TextBox10"
        Me.txtPageNumber.Top = 0.6875!
        Me.txtPageNumber.Visible = False
        Me.txtPageNumber.Width = 0.375!
        '
        'txtMaxPages
        '
        Me.txtMaxPages.Height = 0.2!
        Me.txtMaxPages.Left = 10.125!
        Me.txtMaxPages.Name = "txtMaxPages"
        Me.txtMaxPages.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtMaxPages.Text = "TextBox11"
        Me.txtMaxPages.Top = 0.6875!
        Me.txtMaxPages.Visible = False
        Me.txtMaxPages.Width = 0.3125!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = ""
        Me.Label3.Left = 0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 8pt; font-weight: normal; text-align: left"
        Me.Label3.Text = "Rev 3.0 DGC"
        Me.Label3.Top = 0.75!
        Me.Label3.Width = 0.8125!
        '
        'grpHeader_ShipmentID
        '
        Me.grpHeader_ShipmentID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grpHeader_ShipmentID.CanGrow = False
        Me.grpHeader_ShipmentID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line2Section9, Me.Line6Section9, Me.Line7Section9, Me.Line9Section9, Me.Line10Section9, Me.Line11Section9, Me.Line12Section9, Me.Line13Section9, Me.Line3Section9})
        Me.grpHeader_ShipmentID.DataField = "ShipmentID"
        Me.grpHeader_ShipmentID.Height = 0.01041667!
        Me.grpHeader_ShipmentID.KeepTogether = True
        Me.grpHeader_ShipmentID.Name = "grpHeader_ShipmentID"
        '
        'Line2Section9
        '
        Me.Line2Section9.Height = 0!
        Me.Line2Section9.Left = 3.461111!
        Me.Line2Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2Section9.LineWeight = 1!
        Me.Line2Section9.Name = "Line2Section9"
        Me.Line2Section9.Top = 0!
        Me.Line2Section9.Width = 0!
        Me.Line2Section9.X1 = 3.461111!
        Me.Line2Section9.X2 = 3.461111!
        Me.Line2Section9.Y1 = 0!
        Me.Line2Section9.Y2 = 0!
        '
        'Line6Section9
        '
        Me.Line6Section9.Height = 0!
        Me.Line6Section9.Left = 3.984722!
        Me.Line6Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line6Section9.LineWeight = 1!
        Me.Line6Section9.Name = "Line6Section9"
        Me.Line6Section9.Top = 0!
        Me.Line6Section9.Width = 0!
        Me.Line6Section9.X1 = 3.984722!
        Me.Line6Section9.X2 = 3.984722!
        Me.Line6Section9.Y1 = 0!
        Me.Line6Section9.Y2 = 0!
        '
        'Line7Section9
        '
        Me.Line7Section9.Height = 0!
        Me.Line7Section9.Left = 5.815278!
        Me.Line7Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line7Section9.LineWeight = 1!
        Me.Line7Section9.Name = "Line7Section9"
        Me.Line7Section9.Top = 0!
        Me.Line7Section9.Width = 0!
        Me.Line7Section9.X1 = 5.815278!
        Me.Line7Section9.X2 = 5.815278!
        Me.Line7Section9.Y1 = 0!
        Me.Line7Section9.Y2 = 0!
        '
        'Line9Section9
        '
        Me.Line9Section9.Height = 0!
        Me.Line9Section9.Left = 6.205555!
        Me.Line9Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line9Section9.LineWeight = 1!
        Me.Line9Section9.Name = "Line9Section9"
        Me.Line9Section9.Top = 0!
        Me.Line9Section9.Width = 0!
        Me.Line9Section9.X1 = 6.205555!
        Me.Line9Section9.X2 = 6.205555!
        Me.Line9Section9.Y1 = 0!
        Me.Line9Section9.Y2 = 0!
        '
        'Line10Section9
        '
        Me.Line10Section9.Height = 0!
        Me.Line10Section9.Left = 6.527778!
        Me.Line10Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line10Section9.LineWeight = 1!
        Me.Line10Section9.Name = "Line10Section9"
        Me.Line10Section9.Top = 0!
        Me.Line10Section9.Width = 0!
        Me.Line10Section9.X1 = 6.527778!
        Me.Line10Section9.X2 = 6.527778!
        Me.Line10Section9.Y1 = 0!
        Me.Line10Section9.Y2 = 0!
        '
        'Line11Section9
        '
        Me.Line11Section9.Height = 0!
        Me.Line11Section9.Left = 6.85!
        Me.Line11Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line11Section9.LineWeight = 1!
        Me.Line11Section9.Name = "Line11Section9"
        Me.Line11Section9.Top = 0!
        Me.Line11Section9.Width = 0!
        Me.Line11Section9.X1 = 6.85!
        Me.Line11Section9.X2 = 6.85!
        Me.Line11Section9.Y1 = 0!
        Me.Line11Section9.Y2 = 0!
        '
        'Line12Section9
        '
        Me.Line12Section9.Height = 0!
        Me.Line12Section9.Left = 7.252778!
        Me.Line12Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line12Section9.LineWeight = 1!
        Me.Line12Section9.Name = "Line12Section9"
        Me.Line12Section9.Top = 0!
        Me.Line12Section9.Width = 0!
        Me.Line12Section9.X1 = 7.252778!
        Me.Line12Section9.X2 = 7.252778!
        Me.Line12Section9.Y1 = 0!
        Me.Line12Section9.Y2 = 0!
        '
        'Line13Section9
        '
        Me.Line13Section9.Height = 0!
        Me.Line13Section9.Left = 7.706944!
        Me.Line13Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line13Section9.LineWeight = 1!
        Me.Line13Section9.Name = "Line13Section9"
        Me.Line13Section9.Top = 0!
        Me.Line13Section9.Width = 0!
        Me.Line13Section9.X1 = 7.706944!
        Me.Line13Section9.X2 = 7.706944!
        Me.Line13Section9.Y1 = 0!
        Me.Line13Section9.Y2 = 0!
        '
        'Line3Section9
        '
        Me.Line3Section9.Height = 0!
        Me.Line3Section9.Left = 9.302778!
        Me.Line3Section9.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3Section9.LineWeight = 1!
        Me.Line3Section9.Name = "Line3Section9"
        Me.Line3Section9.Top = 0!
        Me.Line3Section9.Width = 0!
        Me.Line3Section9.X1 = 9.302778!
        Me.Line3Section9.X2 = 9.302778!
        Me.Line3Section9.Y1 = 0!
        Me.Line3Section9.Y2 = 0!
        '
        'grpFooter_ShipmentID
        '
        Me.grpFooter_ShipmentID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grpFooter_ShipmentID.CanGrow = False
        Me.grpFooter_ShipmentID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1})
        Me.grpFooter_ShipmentID.Height = 0.02!
        Me.grpFooter_ShipmentID.KeepTogether = True
        Me.grpFooter_ShipmentID.Name = "grpFooter_ShipmentID"
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 10.5!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 10.5!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'grpHeader_OverPackID
        '
        Me.grpHeader_OverPackID.DataField = "OverPackID"
        Me.grpHeader_OverPackID.Height = 0.01041667!
        Me.grpHeader_OverPackID.Name = "grpHeader_OverPackID"
        '
        'grpFooter_OverPackID
        '
        Me.grpFooter_OverPackID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtOverPackID, Me.txtNumOverPacks, Me.Line39, Me.Line40, Me.Line45, Me.Line46, Me.Line47, Me.Line48, Me.Line49, Me.Line50, Me.Line52, Me.Line59})
        Me.grpFooter_OverPackID.Height = 0.1666667!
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
        Me.txtOverPackID.Top = 0!
        Me.txtOverPackID.Visible = False
        Me.txtOverPackID.Width = 0.34375!
        '
        'txtNumOverPacks
        '
        Me.txtNumOverPacks.DataField = "NumOverPacks"
        Me.txtNumOverPacks.Height = 0.125!
        Me.txtNumOverPacks.Left = 0.1875!
        Me.txtNumOverPacks.Name = "txtNumOverPacks"
        Me.txtNumOverPacks.Style = "font-size: 8pt; text-align: left"
        Me.txtNumOverPacks.Text = "NumOverPacks"
        Me.txtNumOverPacks.Top = 0!
        Me.txtNumOverPacks.Width = 0.9375!
        '
        'Line39
        '
        Me.Line39.Height = 0.1875!
        Me.Line39.Left = 10.5!
        Me.Line39.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line39.LineWeight = 1!
        Me.Line39.Name = "Line39"
        Me.Line39.Top = 0!
        Me.Line39.Width = 0!
        Me.Line39.X1 = 10.5!
        Me.Line39.X2 = 10.5!
        Me.Line39.Y1 = 0!
        Me.Line39.Y2 = 0.1875!
        '
        'Line40
        '
        Me.Line40.Height = 0.1875!
        Me.Line40.Left = 8.83!
        Me.Line40.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line40.LineWeight = 1!
        Me.Line40.Name = "Line40"
        Me.Line40.Top = 0!
        Me.Line40.Width = 0!
        Me.Line40.X1 = 8.83!
        Me.Line40.X2 = 8.83!
        Me.Line40.Y1 = 0!
        Me.Line40.Y2 = 0.1875!
        '
        'Line45
        '
        Me.Line45.Height = 0.1875!
        Me.Line45.Left = 5.69!
        Me.Line45.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line45.LineWeight = 1!
        Me.Line45.Name = "Line45"
        Me.Line45.Top = 0!
        Me.Line45.Width = 0!
        Me.Line45.X1 = 5.69!
        Me.Line45.X2 = 5.69!
        Me.Line45.Y1 = 0!
        Me.Line45.Y2 = 0.1875!
        '
        'Line46
        '
        Me.Line46.Height = 0.1875!
        Me.Line46.Left = 5.25!
        Me.Line46.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line46.LineWeight = 1!
        Me.Line46.Name = "Line46"
        Me.Line46.Top = 0!
        Me.Line46.Width = 0!
        Me.Line46.X1 = 5.25!
        Me.Line46.X2 = 5.25!
        Me.Line46.Y1 = 0!
        Me.Line46.Y2 = 0.1875!
        '
        'Line47
        '
        Me.Line47.Height = 0.1875!
        Me.Line47.Left = 4.75!
        Me.Line47.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line47.LineWeight = 1!
        Me.Line47.Name = "Line47"
        Me.Line47.Top = 0!
        Me.Line47.Width = 0!
        Me.Line47.X1 = 4.75!
        Me.Line47.X2 = 4.75!
        Me.Line47.Y1 = 0!
        Me.Line47.Y2 = 0.1875!
        '
        'Line48
        '
        Me.Line48.Height = 0.1875!
        Me.Line48.Left = 4.13!
        Me.Line48.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line48.LineWeight = 1!
        Me.Line48.Name = "Line48"
        Me.Line48.Top = 0!
        Me.Line48.Width = 0!
        Me.Line48.X1 = 4.13!
        Me.Line48.X2 = 4.13!
        Me.Line48.Y1 = 0!
        Me.Line48.Y2 = 0.1875!
        '
        'Line49
        '
        Me.Line49.Height = 0.1875!
        Me.Line49.Left = 1.72!
        Me.Line49.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line49.LineWeight = 1!
        Me.Line49.Name = "Line49"
        Me.Line49.Top = 0.02083333!
        Me.Line49.Width = 0!
        Me.Line49.X1 = 1.72!
        Me.Line49.X2 = 1.72!
        Me.Line49.Y1 = 0.02083333!
        Me.Line49.Y2 = 0.2083333!
        '
        'Line50
        '
        Me.Line50.Height = 0.1875!
        Me.Line50.Left = 1.13!
        Me.Line50.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line50.LineWeight = 1!
        Me.Line50.Name = "Line50"
        Me.Line50.Top = 0.02083333!
        Me.Line50.Width = 0!
        Me.Line50.X1 = 1.13!
        Me.Line50.X2 = 1.13!
        Me.Line50.Y1 = 0.02083333!
        Me.Line50.Y2 = 0.2083333!
        '
        'Line52
        '
        Me.Line52.Height = 0.1895833!
        Me.Line52.Left = 0.01041667!
        Me.Line52.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line52.LineWeight = 1!
        Me.Line52.Name = "Line52"
        Me.Line52.Top = 0!
        Me.Line52.Width = 0!
        Me.Line52.X1 = 0.01041667!
        Me.Line52.X2 = 0.01041667!
        Me.Line52.Y1 = 0!
        Me.Line52.Y2 = 0.1895833!
        '
        'Line59
        '
        Me.Line59.Height = 0.1875!
        Me.Line59.Left = 7.15!
        Me.Line59.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line59.LineWeight = 1!
        Me.Line59.Name = "Line59"
        Me.Line59.Top = 0!
        Me.Line59.Width = 0!
        Me.Line59.X1 = 7.15!
        Me.Line59.X2 = 7.15!
        Me.Line59.Y1 = 0!
        Me.Line59.Y2 = 0.1875!
        '
        'grpHeader_QValue
        '
        Me.grpHeader_QValue.DataField = "PackageID"
        Me.grpHeader_QValue.Height = 0!
        Me.grpHeader_QValue.Name = "grpHeader_QValue"
        '
        'grpFooter_QValue
        '
        Me.grpFooter_QValue.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line25, Me.Line27, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, Me.Line37, Me.Line51, Me.Line57, Me.Label12, Me.txtQValue, Me.txtQRegType, Me.txtQRequired, Me.txtQOverPackType, Me.txtQPackageID})
        Me.grpFooter_QValue.Height = 0.15!
        Me.grpFooter_QValue.Name = "grpFooter_QValue"
        '
        'Line25
        '
        Me.Line25.Height = 0.1875!
        Me.Line25.Left = 10.5!
        Me.Line25.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line25.LineWeight = 1!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 0!
        Me.Line25.Width = 0!
        Me.Line25.X1 = 10.5!
        Me.Line25.X2 = 10.5!
        Me.Line25.Y1 = 0!
        Me.Line25.Y2 = 0.1875!
        '
        'Line27
        '
        Me.Line27.Height = 0.1875!
        Me.Line27.Left = 8.83!
        Me.Line27.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line27.LineWeight = 1!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 0!
        Me.Line27.Width = 0!
        Me.Line27.X1 = 8.83!
        Me.Line27.X2 = 8.83!
        Me.Line27.Y1 = 0!
        Me.Line27.Y2 = 0.1875!
        '
        'Line32
        '
        Me.Line32.Height = 0.1875!
        Me.Line32.Left = 5.69!
        Me.Line32.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line32.LineWeight = 1!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 0!
        Me.Line32.Width = 0!
        Me.Line32.X1 = 5.69!
        Me.Line32.X2 = 5.69!
        Me.Line32.Y1 = 0!
        Me.Line32.Y2 = 0.1875!
        '
        'Line33
        '
        Me.Line33.Height = 0.1875!
        Me.Line33.Left = 5.25!
        Me.Line33.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line33.LineWeight = 1!
        Me.Line33.Name = "Line33"
        Me.Line33.Top = 0!
        Me.Line33.Width = 0!
        Me.Line33.X1 = 5.25!
        Me.Line33.X2 = 5.25!
        Me.Line33.Y1 = 0!
        Me.Line33.Y2 = 0.1875!
        '
        'Line34
        '
        Me.Line34.Height = 0.1875!
        Me.Line34.Left = 4.75!
        Me.Line34.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line34.LineWeight = 1!
        Me.Line34.Name = "Line34"
        Me.Line34.Top = 0!
        Me.Line34.Width = 0!
        Me.Line34.X1 = 4.75!
        Me.Line34.X2 = 4.75!
        Me.Line34.Y1 = 0!
        Me.Line34.Y2 = 0.1875!
        '
        'Line35
        '
        Me.Line35.Height = 0.1875!
        Me.Line35.Left = 4.13!
        Me.Line35.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line35.LineWeight = 1!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 0!
        Me.Line35.Width = 0!
        Me.Line35.X1 = 4.13!
        Me.Line35.X2 = 4.13!
        Me.Line35.Y1 = 0!
        Me.Line35.Y2 = 0.1875!
        '
        'Line36
        '
        Me.Line36.Height = 0.1875!
        Me.Line36.Left = 1.72!
        Me.Line36.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line36.LineWeight = 1!
        Me.Line36.Name = "Line36"
        Me.Line36.Top = 0!
        Me.Line36.Width = 0!
        Me.Line36.X1 = 1.72!
        Me.Line36.X2 = 1.72!
        Me.Line36.Y1 = 0!
        Me.Line36.Y2 = 0.1875!
        '
        'Line37
        '
        Me.Line37.Height = 0.1875!
        Me.Line37.Left = 1.13!
        Me.Line37.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line37.LineWeight = 1!
        Me.Line37.Name = "Line37"
        Me.Line37.Top = 0!
        Me.Line37.Width = 0!
        Me.Line37.X1 = 1.13!
        Me.Line37.X2 = 1.13!
        Me.Line37.Y1 = 0!
        Me.Line37.Y2 = 0.1875!
        '
        'Line51
        '
        Me.Line51.Height = 0.1791666!
        Me.Line51.Left = 0.01041667!
        Me.Line51.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line51.LineWeight = 1!
        Me.Line51.Name = "Line51"
        Me.Line51.Top = 0.01041667!
        Me.Line51.Width = 0!
        Me.Line51.X1 = 0.01041667!
        Me.Line51.X2 = 0.01041667!
        Me.Line51.Y1 = 0.01041667!
        Me.Line51.Y2 = 0.1895833!
        '
        'Line57
        '
        Me.Line57.Height = 0.1875!
        Me.Line57.Left = 7.15!
        Me.Line57.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line57.LineWeight = 1!
        Me.Line57.Name = "Line57"
        Me.Line57.Top = 0!
        Me.Line57.Width = 0!
        Me.Line57.X1 = 7.15!
        Me.Line57.X2 = 7.15!
        Me.Line57.Y1 = 0!
        Me.Line57.Y2 = 0.1875!
        '
        'Label12
        '
        Me.Label12.Height = 0.15!
        Me.Label12.HyperLink = ""
        Me.Label12.Left = 0.2083333!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 8pt; font-weight: bold; text-align: left"
        Me.Label12.Text = "Q="
        Me.Label12.Top = 0!
        Me.Label12.Width = 0.25!
        '
        'txtQValue
        '
        Me.txtQValue.Height = 0.15!
        Me.txtQValue.HyperLink = ""
        Me.txtQValue.Left = 0.4479167!
        Me.txtQValue.Name = "txtQValue"
        Me.txtQValue.Style = "font-size: 8pt; font-weight: bold; text-align: left"
        Me.txtQValue.Text = "0.4"
        Me.txtQValue.Top = 0!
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
        'grpHeader_PackageID
        '
        Me.grpHeader_PackageID.DataField = "PackageID"
        Me.grpHeader_PackageID.Height = 0!
        Me.grpHeader_PackageID.Name = "grpHeader_PackageID"
        '
        'grpFooter_PackageID
        '
        Me.grpFooter_PackageID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line60, Me.Line61, Me.Line62, Me.Line63, Me.Line64, Me.Line65, Me.Line66, Me.Line71, Me.Line73, Me.Line75, Me.txtOverPackType, Me.txtShipmentCount})
        Me.grpFooter_PackageID.Height = 0.15!
        Me.grpFooter_PackageID.Name = "grpFooter_PackageID"
        '
        'Line60
        '
        Me.Line60.Height = 0.1791666!
        Me.Line60.Left = 0.01041667!
        Me.Line60.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line60.LineWeight = 1!
        Me.Line60.Name = "Line60"
        Me.Line60.Top = 0.01041667!
        Me.Line60.Width = 0!
        Me.Line60.X1 = 0.01041667!
        Me.Line60.X2 = 0.01041667!
        Me.Line60.Y1 = 0.01041667!
        Me.Line60.Y2 = 0.1895833!
        '
        'Line61
        '
        Me.Line61.Height = 0.1875!
        Me.Line61.Left = 1.13!
        Me.Line61.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line61.LineWeight = 1!
        Me.Line61.Name = "Line61"
        Me.Line61.Top = 0!
        Me.Line61.Width = 0!
        Me.Line61.X1 = 1.13!
        Me.Line61.X2 = 1.13!
        Me.Line61.Y1 = 0!
        Me.Line61.Y2 = 0.1875!
        '
        'Line62
        '
        Me.Line62.Height = 0.1875!
        Me.Line62.Left = 1.72!
        Me.Line62.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line62.LineWeight = 1!
        Me.Line62.Name = "Line62"
        Me.Line62.Top = 0!
        Me.Line62.Width = 0!
        Me.Line62.X1 = 1.72!
        Me.Line62.X2 = 1.72!
        Me.Line62.Y1 = 0!
        Me.Line62.Y2 = 0.1875!
        '
        'Line63
        '
        Me.Line63.Height = 0.1875!
        Me.Line63.Left = 4.13!
        Me.Line63.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line63.LineWeight = 1!
        Me.Line63.Name = "Line63"
        Me.Line63.Top = 0!
        Me.Line63.Width = 0!
        Me.Line63.X1 = 4.13!
        Me.Line63.X2 = 4.13!
        Me.Line63.Y1 = 0!
        Me.Line63.Y2 = 0.1875!
        '
        'Line64
        '
        Me.Line64.Height = 0.1875!
        Me.Line64.Left = 4.75!
        Me.Line64.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line64.LineWeight = 1!
        Me.Line64.Name = "Line64"
        Me.Line64.Top = 0!
        Me.Line64.Width = 0!
        Me.Line64.X1 = 4.75!
        Me.Line64.X2 = 4.75!
        Me.Line64.Y1 = 0!
        Me.Line64.Y2 = 0.1875!
        '
        'Line65
        '
        Me.Line65.Height = 0.1875!
        Me.Line65.Left = 5.25!
        Me.Line65.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line65.LineWeight = 1!
        Me.Line65.Name = "Line65"
        Me.Line65.Top = 0!
        Me.Line65.Width = 0!
        Me.Line65.X1 = 5.25!
        Me.Line65.X2 = 5.25!
        Me.Line65.Y1 = 0!
        Me.Line65.Y2 = 0.1875!
        '
        'Line66
        '
        Me.Line66.Height = 0.1875!
        Me.Line66.Left = 5.69!
        Me.Line66.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line66.LineWeight = 1!
        Me.Line66.Name = "Line66"
        Me.Line66.Top = 0!
        Me.Line66.Width = 0!
        Me.Line66.X1 = 5.69!
        Me.Line66.X2 = 5.69!
        Me.Line66.Y1 = 0!
        Me.Line66.Y2 = 0.1875!
        '
        'Line71
        '
        Me.Line71.Height = 0.1875!
        Me.Line71.Left = 7.15!
        Me.Line71.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line71.LineWeight = 1!
        Me.Line71.Name = "Line71"
        Me.Line71.Top = 0!
        Me.Line71.Width = 0!
        Me.Line71.X1 = 7.15!
        Me.Line71.X2 = 7.15!
        Me.Line71.Y1 = 0!
        Me.Line71.Y2 = 0.1875!
        '
        'Line73
        '
        Me.Line73.Height = 0.1875!
        Me.Line73.Left = 8.83!
        Me.Line73.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line73.LineWeight = 1!
        Me.Line73.Name = "Line73"
        Me.Line73.Top = 0!
        Me.Line73.Width = 0!
        Me.Line73.X1 = 8.83!
        Me.Line73.X2 = 8.83!
        Me.Line73.Y1 = 0!
        Me.Line73.Y2 = 0.1875!
        '
        'Line75
        '
        Me.Line75.Height = 0.1875!
        Me.Line75.Left = 10.5!
        Me.Line75.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line75.LineWeight = 1!
        Me.Line75.Name = "Line75"
        Me.Line75.Top = 0!
        Me.Line75.Width = 0!
        Me.Line75.X1 = 10.5!
        Me.Line75.X2 = 10.5!
        Me.Line75.Y1 = 0!
        Me.Line75.Y2 = 0.1875!
        '
        'txtOverPackType
        '
        Me.txtOverPackType.DataField = "OverPackType"
        Me.txtOverPackType.Height = 0.125!
        Me.txtOverPackType.Left = 0.1875!
        Me.txtOverPackType.Name = "txtOverPackType"
        Me.txtOverPackType.Style = "font-size: 8pt; text-align: left"
        Me.txtOverPackType.Text = "OverPackType"
        Me.txtOverPackType.Top = 0!
        Me.txtOverPackType.Width = 0.9375!
        '
        'txtShipmentCount
        '
        Me.txtShipmentCount.DataField = "ShipmentCount"
        Me.txtShipmentCount.Height = 0.1458333!
        Me.txtShipmentCount.Left = 3.625!
        Me.txtShipmentCount.Name = "txtShipmentCount"
        Me.txtShipmentCount.Style = "font-size: 8pt; text-align: left"
        Me.txtShipmentCount.Text = "ShipmentCount"
        Me.txtShipmentCount.Top = 0!
        Me.txtShipmentCount.Visible = False
        Me.txtShipmentCount.Width = 0.34375!
        '
        'FedExEndOfDay950
        '
        Me.MasterReport = False
        XmlDataSource1.FileURL = "C:\Inetpub\wwwroot\HazWeb\Reports\Data\EndOfDay.xml"
        XmlDataSource1.RecordsetPattern = "//FedExEndOfDayData"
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQtyAndUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubsidiaryLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDOTName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountAndType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPackGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCityStateZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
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
End Class
