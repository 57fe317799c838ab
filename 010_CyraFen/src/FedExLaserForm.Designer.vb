<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FedExLaserForm
    Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FedExLaserForm))
        Dim XMLDataSource1 As GrapeCity.ActiveReports.Data.XMLDataSource = New GrapeCity.ActiveReports.Data.XMLDataSource()
        Me.Section5 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Section3 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPrintDate1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPrintDate2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmergencyNum6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmergencyNum1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmergencyNum2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmergencyNum3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmergencyNum4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmergencyNum5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmergencyNum7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmergencyNum8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHZonesBarCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtFedExNum1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExNum2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExNum3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExNum4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExNum5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExNum6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExNum7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExNum8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExShipperName2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExShipperName3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExShipperName4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExShipperName1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExShipperName5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExShipperName6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExShipperName7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFedExShipperName8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPrintDate3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Section4 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintDate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintDate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHZonesBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExNum8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFedExShipperName8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintDate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Section5
        '
        Me.Section5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Section5.Height = 0.0!
        Me.Section5.KeepTogether = True
        Me.Section5.Name = "Section5"
        '
        'Section3
        '
        Me.Section3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field8, Me.txtPrintDate1, Me.Field7, Me.txtPrintDate2, Me.txtEmergencyNum6, Me.txtEmergencyNum1, Me.txtEmergencyNum2, Me.txtEmergencyNum3, Me.txtEmergencyNum4, Me.txtEmergencyNum5, Me.txtEmergencyNum7, Me.txtEmergencyNum8, Me.txtCustName8, Me.txtCustName7, Me.txtCustName6, Me.txtCustName5, Me.txtCustName4, Me.txtCustName3, Me.txtCustName2, Me.txtCustName1, Me.txtHZonesBarCode, Me.txtFedExNum1, Me.txtFedExNum2, Me.txtFedExNum3, Me.txtFedExNum4, Me.txtFedExNum5, Me.txtFedExNum6, Me.txtFedExNum7, Me.txtFedExNum8, Me.txtShippingName1, Me.txtShippingName2, Me.txtShippingName3, Me.txtShippingName4, Me.txtShippingName5, Me.txtShippingName6, Me.txtShippingName7, Me.txtShippingName8, Me.txtFedExShipperName2, Me.txtFedExShipperName3, Me.txtFedExShipperName4, Me.txtFedExShipperName1, Me.txtFedExShipperName5, Me.txtFedExShipperName6, Me.txtFedExShipperName7, Me.txtFedExShipperName8, Me.TextBox1, Me.txtPrintDate3})
        Me.Section3.Height = 9.385417!
        Me.Section3.Name = "Section3"
        '
        'Field8
        '
        Me.Field8.CanGrow = False
        Me.Field8.DataField = "EmployeeName"
        Me.Field8.Height = 0.1409722!
        Me.Field8.Left = 0.039!
        Me.Field8.Name = "Field8"
        Me.Field8.Style = "font-size: 8pt; text-align: left"
        Me.Field8.Text = "EmployeeName"
        Me.Field8.Top = 2.568!
        Me.Field8.Width = 1.852778!
        '
        'txtPrintDate1
        '
        Me.txtPrintDate1.CanGrow = False
        Me.txtPrintDate1.Height = 0.1944444!
        Me.txtPrintDate1.Left = 1.808444!
        Me.txtPrintDate1.Name = "txtPrintDate1"
        Me.txtPrintDate1.Style = "font-size: 8pt; text-align: left"
        Me.txtPrintDate1.Text = "PrintDate"
        Me.txtPrintDate1.Top = 2.568!
        Me.txtPrintDate1.Width = 1.145833!
        '
        'Field7
        '
        Me.Field7.CanGrow = False
        Me.Field7.DataField = "EmployeeName"
        Me.Field7.Height = 0.1409722!
        Me.Field7.Left = 4.209833!
        Me.Field7.Name = "Field7"
        Me.Field7.Style = "font-size: 8pt; text-align: left"
        Me.Field7.Text = "EmployeeName"
        Me.Field7.Top = 2.568!
        Me.Field7.Width = 1.852778!
        '
        'txtPrintDate2
        '
        Me.txtPrintDate2.CanGrow = False
        Me.txtPrintDate2.Height = 0.1944444!
        Me.txtPrintDate2.Left = 6.000111!
        Me.txtPrintDate2.Name = "txtPrintDate2"
        Me.txtPrintDate2.Style = "font-size: 8pt; text-align: left"
        Me.txtPrintDate2.Text = "PrintDate"
        Me.txtPrintDate2.Top = 2.541611!
        Me.txtPrintDate2.Width = 1.208333!
        '
        'txtEmergencyNum6
        '
        Me.txtEmergencyNum6.CanGrow = False
        Me.txtEmergencyNum6.DataField = "EmergencyNum"
        Me.txtEmergencyNum6.Height = 0.1527229!
        Me.txtEmergencyNum6.Left = 5.339139!
        Me.txtEmergencyNum6.Name = "txtEmergencyNum6"
        Me.txtEmergencyNum6.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum6.Text = "EmergencyNum"
        Me.txtEmergencyNum6.Top = 6.641!
        Me.txtEmergencyNum6.Width = 1.047222!
        '
        'txtEmergencyNum1
        '
        Me.txtEmergencyNum1.CanGrow = False
        Me.txtEmergencyNum1.DataField = "EmergencyNum"
        Me.txtEmergencyNum1.Height = 0.1574444!
        Me.txtEmergencyNum1.Left = 1.147222!
        Me.txtEmergencyNum1.Name = "txtEmergencyNum1"
        Me.txtEmergencyNum1.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum1.Text = "EmergencyNum"
        Me.txtEmergencyNum1.Top = 0.1555556!
        Me.txtEmergencyNum1.Width = 1.168056!
        '
        'txtEmergencyNum2
        '
        Me.txtEmergencyNum2.CanGrow = False
        Me.txtEmergencyNum2.DataField = "EmergencyNum"
        Me.txtEmergencyNum2.Height = 0.1574444!
        Me.txtEmergencyNum2.Left = 5.339!
        Me.txtEmergencyNum2.Name = "txtEmergencyNum2"
        Me.txtEmergencyNum2.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum2.Text = "EmergencyNum"
        Me.txtEmergencyNum2.Top = 0.1555556!
        Me.txtEmergencyNum2.Width = 1.168056!
        '
        'txtEmergencyNum3
        '
        Me.txtEmergencyNum3.CanGrow = False
        Me.txtEmergencyNum3.DataField = "EmergencyNum"
        Me.txtEmergencyNum3.Height = 0.1575003!
        Me.txtEmergencyNum3.Left = 1.147!
        Me.txtEmergencyNum3.Name = "txtEmergencyNum3"
        Me.txtEmergencyNum3.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum3.Text = "EmergencyNum"
        Me.txtEmergencyNum3.Top = 3.5305!
        Me.txtEmergencyNum3.Width = 1.147917!
        '
        'txtEmergencyNum4
        '
        Me.txtEmergencyNum4.CanGrow = False
        Me.txtEmergencyNum4.DataField = "EmergencyNum"
        Me.txtEmergencyNum4.Height = 0.1635004!
        Me.txtEmergencyNum4.Left = 5.339!
        Me.txtEmergencyNum4.Name = "txtEmergencyNum4"
        Me.txtEmergencyNum4.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum4.Text = "EmergencyNum"
        Me.txtEmergencyNum4.Top = 3.5305!
        Me.txtEmergencyNum4.Width = 1.107639!
        '
        'txtEmergencyNum5
        '
        Me.txtEmergencyNum5.CanGrow = False
        Me.txtEmergencyNum5.DataField = "EmergencyNum"
        Me.txtEmergencyNum5.Height = 0.158!
        Me.txtEmergencyNum5.Left = 1.147!
        Me.txtEmergencyNum5.Name = "txtEmergencyNum5"
        Me.txtEmergencyNum5.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum5.Text = "EmergencyNum"
        Me.txtEmergencyNum5.Top = 6.65825!
        Me.txtEmergencyNum5.Width = 1.0875!
        '
        'txtEmergencyNum7
        '
        Me.txtEmergencyNum7.CanGrow = False
        Me.txtEmergencyNum7.DataField = "EmergencyNum"
        Me.txtEmergencyNum7.Height = 0.158!
        Me.txtEmergencyNum7.Left = 1.147!
        Me.txtEmergencyNum7.Name = "txtEmergencyNum7"
        Me.txtEmergencyNum7.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum7.Text = "EmergencyNum"
        Me.txtEmergencyNum7.Top = 8.619!
        Me.txtEmergencyNum7.Width = 1.168056!
        '
        'txtEmergencyNum8
        '
        Me.txtEmergencyNum8.CanGrow = False
        Me.txtEmergencyNum8.DataField = "EmergencyNum"
        Me.txtEmergencyNum8.Height = 0.1574993!
        Me.txtEmergencyNum8.Left = 5.339!
        Me.txtEmergencyNum8.Name = "txtEmergencyNum8"
        Me.txtEmergencyNum8.Style = "font-size: 8pt; text-align: left"
        Me.txtEmergencyNum8.Text = "EmergencyNum"
        Me.txtEmergencyNum8.Top = 8.619!
        Me.txtEmergencyNum8.Width = 1.168056!
        '
        'txtCustName8
        '
        Me.txtCustName8.CanGrow = False
        Me.txtCustName8.DataField = "CUSTNAME"
        Me.txtCustName8.Height = 0.1986111!
        Me.txtCustName8.Left = 4.209222!
        Me.txtCustName8.Name = "txtCustName8"
        Me.txtCustName8.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName8.Text = "CUSTNAME"
        Me.txtCustName8.Top = 8.851556!
        Me.txtCustName8.Width = 2.315972!
        '
        'txtCustName7
        '
        Me.txtCustName7.CanGrow = False
        Me.txtCustName7.DataField = "CUSTNAME"
        Me.txtCustName7.Height = 0.1986111!
        Me.txtCustName7.Left = 0.03838893!
        Me.txtCustName7.Name = "txtCustName7"
        Me.txtCustName7.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName7.Text = "CUSTNAME"
        Me.txtCustName7.Top = 8.851556!
        Me.txtCustName7.Width = 2.315972!
        '
        'txtCustName6
        '
        Me.txtCustName6.CanGrow = False
        Me.txtCustName6.DataField = "CUSTNAME"
        Me.txtCustName6.Height = 0.1888889!
        Me.txtCustName6.Left = 4.209972!
        Me.txtCustName6.Name = "txtCustName6"
        Me.txtCustName6.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName6.Text = "CUSTNAME"
        Me.txtCustName6.Top = 6.901307!
        Me.txtCustName6.Width = 2.215278!
        '
        'txtCustName5
        '
        Me.txtCustName5.CanGrow = False
        Me.txtCustName5.DataField = "CUSTNAME"
        Me.txtCustName5.Height = 0.1986111!
        Me.txtCustName5.Left = 0.03913923!
        Me.txtCustName5.Name = "txtCustName5"
        Me.txtCustName5.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName5.Text = "CUSTNAME"
        Me.txtCustName5.Top = 6.901307!
        Me.txtCustName5.Width = 2.275694!
        '
        'txtCustName4
        '
        Me.txtCustName4.CanGrow = False
        Me.txtCustName4.DataField = "CUSTNAME"
        Me.txtCustName4.Height = 0.2083333!
        Me.txtCustName4.Left = 4.209833!
        Me.txtCustName4.Name = "txtCustName4"
        Me.txtCustName4.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName4.Text = "CUSTNAME"
        Me.txtCustName4.Top = 3.773555!
        Me.txtCustName4.Width = 2.275694!
        '
        'txtCustName3
        '
        Me.txtCustName3.CanGrow = False
        Me.txtCustName3.DataField = "CUSTNAME"
        Me.txtCustName3.Height = 0.2083333!
        Me.txtCustName3.Left = 0.039!
        Me.txtCustName3.Name = "txtCustName3"
        Me.txtCustName3.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName3.Text = "CUSTNAME"
        Me.txtCustName3.Top = 3.773555!
        Me.txtCustName3.Width = 2.315972!
        '
        'txtCustName2
        '
        Me.txtCustName2.CanGrow = False
        Me.txtCustName2.DataField = "CUSTNAME"
        Me.txtCustName2.Height = 0.2083333!
        Me.txtCustName2.Left = 4.209722!
        Me.txtCustName2.Name = "txtCustName2"
        Me.txtCustName2.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName2.Text = "CUSTNAME"
        Me.txtCustName2.Top = 0.3986111!
        Me.txtCustName2.Width = 2.315972!
        '
        'txtCustName1
        '
        Me.txtCustName1.CanGrow = False
        Me.txtCustName1.DataField = "CUSTNAME"
        Me.txtCustName1.Height = 0.2083333!
        Me.txtCustName1.Left = 0.03125!
        Me.txtCustName1.Name = "txtCustName1"
        Me.txtCustName1.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName1.Text = "CUSTNAME"
        Me.txtCustName1.Top = 0.40625!
        Me.txtCustName1.Width = 2.275694!
        '
        'txtHZonesBarCode
        '
        Me.txtHZonesBarCode.Height = 0.1708333!
        Me.txtHZonesBarCode.HyperLink = ""
        Me.txtHZonesBarCode.Left = 0.04861111!
        Me.txtHZonesBarCode.Name = "txtHZonesBarCode"
        Me.txtHZonesBarCode.Style = "font-size: 14.25pt; text-align: center; ddo-char-set: 0"
        Me.txtHZonesBarCode.Text = "**"
        Me.txtHZonesBarCode.Top = 2.061111!
        Me.txtHZonesBarCode.Width = 3.354167!
        '
        'txtFedExNum1
        '
        Me.txtFedExNum1.Height = 0.1888889!
        Me.txtFedExNum1.Left = 0.03125!
        Me.txtFedExNum1.Name = "txtFedExNum1"
        Me.txtFedExNum1.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExNum1.Text = "FedExNum"
        Me.txtFedExNum1.Top = 0.15625!
        Me.txtFedExNum1.Width = 1.047222!
        '
        'txtFedExNum2
        '
        Me.txtFedExNum2.Height = 0.1888889!
        Me.txtFedExNum2.Left = 4.209028!
        Me.txtFedExNum2.Name = "txtFedExNum2"
        Me.txtFedExNum2.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExNum2.Text = "FedExNum"
        Me.txtFedExNum2.Top = 0.1611111!
        Me.txtFedExNum2.Width = 1.047222!
        '
        'txtFedExNum3
        '
        Me.txtFedExNum3.Height = 0.1888889!
        Me.txtFedExNum3.Left = 0.04038889!
        Me.txtFedExNum3.Name = "txtFedExNum3"
        Me.txtFedExNum3.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExNum3.Text = "FedExNum"
        Me.txtFedExNum3.Top = 3.535361!
        Me.txtFedExNum3.Width = 1.047222!
        '
        'txtFedExNum4
        '
        Me.txtFedExNum4.Height = 0.1888889!
        Me.txtFedExNum4.Left = 4.209139!
        Me.txtFedExNum4.Name = "txtFedExNum4"
        Me.txtFedExNum4.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExNum4.Text = "FedExNum"
        Me.txtFedExNum4.Top = 3.535361!
        Me.txtFedExNum4.Width = 1.047222!
        '
        'txtFedExNum5
        '
        Me.txtFedExNum5.Height = 0.1888889!
        Me.txtFedExNum5.Left = 0.04052812!
        Me.txtFedExNum5.Name = "txtFedExNum5"
        Me.txtFedExNum5.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExNum5.Text = "FedExNum"
        Me.txtFedExNum5.Top = 6.662417!
        Me.txtFedExNum5.Width = 1.047222!
        '
        'txtFedExNum6
        '
        Me.txtFedExNum6.CanGrow = False
        Me.txtFedExNum6.Height = 0.1888889!
        Me.txtFedExNum6.Left = 4.219!
        Me.txtFedExNum6.Name = "txtFedExNum6"
        Me.txtFedExNum6.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExNum6.Text = "FedExNum"
        Me.txtFedExNum6.Top = 6.641!
        Me.txtFedExNum6.Width = 1.047222!
        '
        'txtFedExNum7
        '
        Me.txtFedExNum7.Height = 0.1888889!
        Me.txtFedExNum7.Left = 0.03977782!
        Me.txtFedExNum7.Name = "txtFedExNum7"
        Me.txtFedExNum7.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExNum7.Text = "FedExNum"
        Me.txtFedExNum7.Top = 8.619!
        Me.txtFedExNum7.Width = 1.047222!
        '
        'txtFedExNum8
        '
        Me.txtFedExNum8.Height = 0.1888889!
        Me.txtFedExNum8.Left = 4.208528!
        Me.txtFedExNum8.Name = "txtFedExNum8"
        Me.txtFedExNum8.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExNum8.Text = "FedExNum"
        Me.txtFedExNum8.Top = 8.592528!
        Me.txtFedExNum8.Width = 1.047222!
        '
        'txtShippingName1
        '
        Me.txtShippingName1.Height = 1.24175!
        Me.txtShippingName1.Left = 0.03125!
        Me.txtShippingName1.Name = "txtShippingName1"
        Me.txtShippingName1.Style = "font-size: 8pt"
        Me.txtShippingName1.Text = "Shipping Name"
        Me.txtShippingName1.Top = 0.65625!
        Me.txtShippingName1.Width = 3.4!
        '
        'txtShippingName2
        '
        Me.txtShippingName2.Height = 1.17925!
        Me.txtShippingName2.Left = 4.21875!
        Me.txtShippingName2.Name = "txtShippingName2"
        Me.txtShippingName2.Style = "font-size: 8pt"
        Me.txtShippingName2.Text = "Shipping Name"
        Me.txtShippingName2.Top = 0.65625!
        Me.txtShippingName2.Width = 3.4!
        '
        'txtShippingName3
        '
        Me.txtShippingName3.Height = 1.565145!
        Me.txtShippingName3.Left = 0.03136111!
        Me.txtShippingName3.Name = "txtShippingName3"
        Me.txtShippingName3.Style = "font-size: 8pt"
        Me.txtShippingName3.Text = "Shipping Name"
        Me.txtShippingName3.Top = 4.010355!
        Me.txtShippingName3.Width = 3.4!
        '
        'txtShippingName4
        '
        Me.txtShippingName4.Height = 1.502645!
        Me.txtShippingName4.Left = 4.218861!
        Me.txtShippingName4.Name = "txtShippingName4"
        Me.txtShippingName4.Style = "font-size: 8pt"
        Me.txtShippingName4.Text = "Shipping Name"
        Me.txtShippingName4.Top = 4.010355!
        Me.txtShippingName4.Width = 3.4!
        '
        'txtShippingName5
        '
        Me.txtShippingName5.Height = 1.32!
        Me.txtShippingName5.Left = 0.032!
        Me.txtShippingName5.Name = "txtShippingName5"
        Me.txtShippingName5.Style = "font-size: 8pt"
        Me.txtShippingName5.Text = "Shipping Name"
        Me.txtShippingName5.Top = 7.172!
        Me.txtShippingName5.Width = 3.4!
        '
        'txtShippingName6
        '
        Me.txtShippingName6.Height = 1.32!
        Me.txtShippingName6.Left = 4.2195!
        Me.txtShippingName6.Name = "txtShippingName6"
        Me.txtShippingName6.Style = "font-size: 8pt"
        Me.txtShippingName6.Text = "Shipping Name"
        Me.txtShippingName6.Top = 7.172!
        Me.txtShippingName6.Width = 3.4!
        '
        'txtShippingName7
        '
        Me.txtShippingName7.Height = 0.2443051!
        Me.txtShippingName7.Left = 0.03075004!
        Me.txtShippingName7.Name = "txtShippingName7"
        Me.txtShippingName7.Style = "font-size: 8pt"
        Me.txtShippingName7.Text = "Shipping Name"
        Me.txtShippingName7.Top = 9.096695!
        Me.txtShippingName7.Width = 3.4!
        '
        'txtShippingName8
        '
        Me.txtShippingName8.Height = 0.2443051!
        Me.txtShippingName8.Left = 4.21825!
        Me.txtShippingName8.Name = "txtShippingName8"
        Me.txtShippingName8.Style = "font-size: 8pt"
        Me.txtShippingName8.Text = "Shipping Name"
        Me.txtShippingName8.Top = 9.096695!
        Me.txtShippingName8.Width = 3.4!
        '
        'txtFedExShipperName2
        '
        Me.txtFedExShipperName2.CanGrow = False
        Me.txtFedExShipperName2.DataField = "FedExShipperName"
        Me.txtFedExShipperName2.Height = 0.375!
        Me.txtFedExShipperName2.Left = 6.459!
        Me.txtFedExShipperName2.Name = "txtFedExShipperName2"
        Me.txtFedExShipperName2.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName2.Text = "FedExShipperName"
        Me.txtFedExShipperName2.Top = 0.15625!
        Me.txtFedExShipperName2.Width = 1.125!
        '
        'txtFedExShipperName3
        '
        Me.txtFedExShipperName3.CanGrow = False
        Me.txtFedExShipperName3.DataField = "FedExShipperName"
        Me.txtFedExShipperName3.Height = 0.375!
        Me.txtFedExShipperName3.Left = 2.333!
        Me.txtFedExShipperName3.Name = "txtFedExShipperName3"
        Me.txtFedExShipperName3.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName3.Text = "FedExShipperName"
        Me.txtFedExShipperName3.Top = 3.531194!
        Me.txtFedExShipperName3.Width = 1.125!
        '
        'txtFedExShipperName4
        '
        Me.txtFedExShipperName4.CanGrow = False
        Me.txtFedExShipperName4.DataField = "FedExShipperName"
        Me.txtFedExShipperName4.Height = 0.375!
        Me.txtFedExShipperName4.Left = 6.459!
        Me.txtFedExShipperName4.Name = "txtFedExShipperName4"
        Me.txtFedExShipperName4.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName4.Text = "FedExShipperName"
        Me.txtFedExShipperName4.Top = 3.541611!
        Me.txtFedExShipperName4.Width = 1.125!
        '
        'txtFedExShipperName1
        '
        Me.txtFedExShipperName1.CanGrow = False
        Me.txtFedExShipperName1.DataField = "FedExShipperName"
        Me.txtFedExShipperName1.Height = 0.375!
        Me.txtFedExShipperName1.Left = 2.333333!
        Me.txtFedExShipperName1.Name = "txtFedExShipperName1"
        Me.txtFedExShipperName1.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName1.Text = "FedExShipperName"
        Me.txtFedExShipperName1.Top = 0.15625!
        Me.txtFedExShipperName1.Width = 1.125!
        '
        'txtFedExShipperName5
        '
        Me.txtFedExShipperName5.CanGrow = False
        Me.txtFedExShipperName5.DataField = "FedExShipperName"
        Me.txtFedExShipperName5.Height = 0.375!
        Me.txtFedExShipperName5.Left = 2.333!
        Me.txtFedExShipperName5.Name = "txtFedExShipperName5"
        Me.txtFedExShipperName5.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName5.Text = "FedExShipperName"
        Me.txtFedExShipperName5.Top = 6.662417!
        Me.txtFedExShipperName5.Width = 1.125!
        '
        'txtFedExShipperName6
        '
        Me.txtFedExShipperName6.CanGrow = False
        Me.txtFedExShipperName6.DataField = "FedExShipperName"
        Me.txtFedExShipperName6.Height = 0.375!
        Me.txtFedExShipperName6.Left = 6.458583!
        Me.txtFedExShipperName6.Name = "txtFedExShipperName6"
        Me.txtFedExShipperName6.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName6.Text = "FedExShipperName"
        Me.txtFedExShipperName6.Top = 6.641!
        Me.txtFedExShipperName6.Width = 1.125!
        '
        'txtFedExShipperName7
        '
        Me.txtFedExShipperName7.CanGrow = False
        Me.txtFedExShipperName7.DataField = "FedExShipperName"
        Me.txtFedExShipperName7.Height = 0.375!
        Me.txtFedExShipperName7.Left = 2.333!
        Me.txtFedExShipperName7.Name = "txtFedExShipperName7"
        Me.txtFedExShipperName7.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName7.Text = "FedExShipperName"
        Me.txtFedExShipperName7.Top = 8.619!
        Me.txtFedExShipperName7.Width = 1.125!
        '
        'txtFedExShipperName8
        '
        Me.txtFedExShipperName8.CanGrow = False
        Me.txtFedExShipperName8.DataField = "FedExShipperName"
        Me.txtFedExShipperName8.Height = 0.375!
        Me.txtFedExShipperName8.Left = 6.459!
        Me.txtFedExShipperName8.Name = "txtFedExShipperName8"
        Me.txtFedExShipperName8.Style = "font-size: 8pt; text-align: left"
        Me.txtFedExShipperName8.Text = "FedExShipperName"
        Me.txtFedExShipperName8.Top = 8.619!
        Me.txtFedExShipperName8.Width = 1.125!
        '
        'TextBox1
        '
        Me.TextBox1.CanGrow = False
        Me.TextBox1.DataField = "EmployeeName"
        Me.TextBox1.Height = 0.1409722!
        Me.TextBox1.Left = 0.041!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 8pt; text-align: left"
        Me.TextBox1.Text = "EmployeeName"
        Me.TextBox1.Top = 5.923!
        Me.TextBox1.Width = 1.852778!
        '
        'txtPrintDate3
        '
        Me.txtPrintDate3.CanGrow = False
        Me.txtPrintDate3.Height = 0.1944444!
        Me.txtPrintDate3.Left = 1.810444!
        Me.txtPrintDate3.Name = "txtPrintDate3"
        Me.txtPrintDate3.Style = "font-size: 8pt; text-align: left"
        Me.txtPrintDate3.Text = "PrintDate"
        Me.txtPrintDate3.Top = 5.923!
        Me.txtPrintDate3.Width = 1.145833!
        '
        'Section4
        '
        Me.Section4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Section4.Height = 0.0!
        Me.Section4.KeepTogether = True
        Me.Section4.Name = "Section4"
        '
        'FedExLaserForm
        '
        Me.MasterReport = False
        XMLDataSource1.FileURL = "C:\Inetpub\wwwroot\HazWeb\Reports\Data\Statement.xml"
        XMLDataSource1.RecordsetPattern = "//FedExLaserFormData"
        Me.DataSource = XMLDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.55!
        Me.PageSettings.Margins.Left = 0.25!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.729167!
        Me.Sections.Add(Me.Section3)
        Me.Sections.Add(Me.Section5)
        Me.Sections.Add(Me.Section4)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: nor" &
            "mal; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintDate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintDate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHZonesBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExNum8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFedExShipperName8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintDate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Section5 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Section3 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPrintDate1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPrintDate2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEmergencyNum6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEmergencyNum1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEmergencyNum2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEmergencyNum3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEmergencyNum4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEmergencyNum5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEmergencyNum7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEmergencyNum8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCustName8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCustName7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCustName6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCustName5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCustName4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCustName3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCustName2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCustName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHZonesBarCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtFedExNum1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExNum2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExNum3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExNum4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExNum5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExNum6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExNum7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExNum8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShippingName8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Section4 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents Text5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtUPSNum1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFedExShipperName8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPrintDate3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
