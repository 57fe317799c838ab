<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UPSLaserForm
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It must be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UPSLaserForm))
        Dim xmlDataSource1 As GrapeCity.ActiveReports.Data.XMLDataSource = New GrapeCity.ActiveReports.Data.XMLDataSource()
        Me.Section5 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Section3 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.txtGround2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGround1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPrintDate1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPrintDate2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGround3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGround4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGround5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGround6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtEmergencyNum6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGround7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGround8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.txtHZones = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtER1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtER2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtER3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtER4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtER6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtER5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtER7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtER8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHZonesBarCode = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Section4 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.txtGround2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGround1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintDate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintDate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGround3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGround4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGround5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGround6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmergencyNum6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGround7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGround8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo8, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtHZones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSNum3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSNum4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSNum5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSNum6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSNum7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSNum8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtER1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtER2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtER3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtER4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtER6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtER5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtER7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtER8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Section5
        '
        Me.Section5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Section5.Height = 0.07291666!
        Me.Section5.KeepTogether = True
        Me.Section5.Name = "Section5"
        '
        'Section3
        '
        Me.Section3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGround2, Me.txtCargo2, Me.txtGround1, Me.txtCargo1, Me.Field8, Me.txtPrintDate1, Me.Field7, Me.txtPrintDate2, Me.txtGround3, Me.txtCargo3, Me.txtGround4, Me.txtCargo4, Me.txtGround5, Me.txtGround6, Me.txtCargo5, Me.txtCargo6, Me.txtEmergencyNum6, Me.txtGround7, Me.txtGround8, Me.txtCargo7, Me.txtCargo8, Me.txtEmergencyNum1, Me.txtEmergencyNum2, Me.txtEmergencyNum3, Me.txtEmergencyNum4, Me.txtEmergencyNum5, Me.txtEmergencyNum7, Me.txtEmergencyNum8, Me.txtCustName8, Me.txtCustName7, Me.txtCustName6, Me.txtCustName5, Me.txtCustName4, Me.txtCustName3, Me.txtCustName2, Me.txtCustName1, Me.txtHZones, Me.txtUPSNum1, Me.txtUPSNum2, Me.txtUPSNum3, Me.txtUPSNum4, Me.txtUPSNum5, Me.txtUPSNum6, Me.txtUPSNum7, Me.txtUPSNum8, Me.txtShippingName1, Me.txtShippingName2, Me.txtShippingName3, Me.txtShippingName4, Me.txtShippingName5, Me.txtShippingName6, Me.txtShippingName7, Me.txtShippingName8, Me.txtER1, Me.txtER2, Me.txtER3, Me.txtER4, Me.txtER6, Me.txtER5, Me.txtER7, Me.txtER8, Me.txtHZonesBarCode})
        Me.Section3.Height = 9.302083!
        Me.Section3.Name = "Section3"
        '
        'txtGround2
        '
        Me.txtGround2.Height = 0.18125!
        Me.txtGround2.HyperLink = ""
        Me.txtGround2.Left = 6.620833!
        Me.txtGround2.Name = "txtGround2"
        Me.txtGround2.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtGround2.Text = "XXXXXX"
        Me.txtGround2.Top = 0.3305556!
        Me.txtGround2.Width = 0.4833333!
        '
        'txtCargo2
        '
        Me.txtCargo2.Height = 0.18125!
        Me.txtCargo2.HyperLink = ""
        Me.txtCargo2.Left = 7.106945!
        Me.txtCargo2.Name = "txtCargo2"
        Me.txtCargo2.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtCargo2.Text = "XXXXXX"
        Me.txtCargo2.Top = 0.3305556!
        Me.txtCargo2.Width = 0.48!
        '
        'txtGround1
        '
        Me.txtGround1.Height = 0.18125!
        Me.txtGround1.HyperLink = ""
        Me.txtGround1.Left = 2.469445!
        Me.txtGround1.Name = "txtGround1"
        Me.txtGround1.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtGround1.Text = "XXXXXX"
        Me.txtGround1.Top = 0.3305556!
        Me.txtGround1.Width = 0.4833333!
        '
        'txtCargo1
        '
        Me.txtCargo1.Height = 0.18125!
        Me.txtCargo1.HyperLink = ""
        Me.txtCargo1.Left = 2.975!
        Me.txtCargo1.Name = "txtCargo1"
        Me.txtCargo1.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtCargo1.Text = "XXXXXX"
        Me.txtCargo1.Top = 0.3305556!
        Me.txtCargo1.Width = 0.48!
        '
        'Field8
        '
        Me.Field8.CanGrow = False
        Me.Field8.DataField = "EmployeeName"
        Me.Field8.Height = 0.1409722!
        Me.Field8.Left = 0.03888889!
        Me.Field8.Name = "Field8"
        Me.Field8.Style = "font-size: 8pt; text-align: left"
        Me.Field8.Text = "EmployeeName"
        Me.Field8.Top = 2.838889!
        Me.Field8.Width = 1.852778!
        '
        'txtPrintDate1
        '
        Me.txtPrintDate1.CanGrow = False
        Me.txtPrintDate1.Height = 0.1944444!
        Me.txtPrintDate1.Left = 1.808333!
        Me.txtPrintDate1.Name = "txtPrintDate1"
        Me.txtPrintDate1.Style = "font-size: 8pt; text-align: left"
        Me.txtPrintDate1.Text = "PrintDate"
        Me.txtPrintDate1.Top = 2.838889!
        Me.txtPrintDate1.Width = 1.145833!
        '
        'Field7
        '
        Me.Field7.CanGrow = False
        Me.Field7.DataField = "EmployeeName"
        Me.Field7.Height = 0.1409722!
        Me.Field7.Left = 4.209722!
        Me.Field7.Name = "Field7"
        Me.Field7.Style = "font-size: 8pt; text-align: left"
        Me.Field7.Text = "EmployeeName"
        Me.Field7.Top = 2.838889!
        Me.Field7.Width = 1.852778!
        '
        'txtPrintDate2
        '
        Me.txtPrintDate2.CanGrow = False
        Me.txtPrintDate2.Height = 0.1944444!
        Me.txtPrintDate2.Left = 6.0!
        Me.txtPrintDate2.Name = "txtPrintDate2"
        Me.txtPrintDate2.Style = "font-size: 8pt; text-align: left"
        Me.txtPrintDate2.Text = "PrintDate"
        Me.txtPrintDate2.Top = 2.8125!
        Me.txtPrintDate2.Width = 1.208333!
        '
        'txtGround3
        '
        Me.txtGround3.Height = 0.18125!
        Me.txtGround3.HyperLink = ""
        Me.txtGround3.Left = 2.469445!
        Me.txtGround3.Name = "txtGround3"
        Me.txtGround3.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtGround3.Text = "XXXXXX"
        Me.txtGround3.Top = 3.976389!
        Me.txtGround3.Width = 0.4833333!
        '
        'txtCargo3
        '
        Me.txtCargo3.Height = 0.18125!
        Me.txtCargo3.HyperLink = ""
        Me.txtCargo3.Left = 2.975!
        Me.txtCargo3.Name = "txtCargo3"
        Me.txtCargo3.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtCargo3.Text = "XXXXXX"
        Me.txtCargo3.Top = 3.976389!
        Me.txtCargo3.Width = 0.48!
        '
        'txtGround4
        '
        Me.txtGround4.Height = 0.18125!
        Me.txtGround4.HyperLink = ""
        Me.txtGround4.Left = 6.620833!
        Me.txtGround4.Name = "txtGround4"
        Me.txtGround4.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtGround4.Text = "XXXXXX"
        Me.txtGround4.Top = 3.976389!
        Me.txtGround4.Width = 0.4833333!
        '
        'txtCargo4
        '
        Me.txtCargo4.Height = 0.18125!
        Me.txtCargo4.HyperLink = ""
        Me.txtCargo4.Left = 7.106945!
        Me.txtCargo4.Name = "txtCargo4"
        Me.txtCargo4.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtCargo4.Text = "XXXXXX"
        Me.txtCargo4.Top = 3.976389!
        Me.txtCargo4.Width = 0.48!
        '
        'txtGround5
        '
        Me.txtGround5.Height = 0.18125!
        Me.txtGround5.HyperLink = ""
        Me.txtGround5.Left = 2.469445!
        Me.txtGround5.Name = "txtGround5"
        Me.txtGround5.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtGround5.Text = "XXXXXX"
        Me.txtGround5.Top = 6.222222!
        Me.txtGround5.Width = 0.4833333!
        '
        'txtGround6
        '
        Me.txtGround6.Height = 0.18125!
        Me.txtGround6.HyperLink = ""
        Me.txtGround6.Left = 6.620833!
        Me.txtGround6.Name = "txtGround6"
        Me.txtGround6.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtGround6.Text = "XXXXXX"
        Me.txtGround6.Top = 6.222222!
        Me.txtGround6.Width = 0.4833333!
        '
        'txtCargo5
        '
        Me.txtCargo5.Height = 0.18125!
        Me.txtCargo5.HyperLink = ""
        Me.txtCargo5.Left = 2.975!
        Me.txtCargo5.Name = "txtCargo5"
        Me.txtCargo5.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtCargo5.Text = "XXXXXX"
        Me.txtCargo5.Top = 6.222222!
        Me.txtCargo5.Width = 0.48!
        '
        'txtCargo6
        '
        Me.txtCargo6.Height = 0.18125!
        Me.txtCargo6.HyperLink = ""
        Me.txtCargo6.Left = 7.106945!
        Me.txtCargo6.Name = "txtCargo6"
        Me.txtCargo6.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtCargo6.Text = "XXXXXX"
        Me.txtCargo6.Top = 6.222222!
        Me.txtCargo6.Width = 0.48!
        '
        'txtEmergencyNum6
        '
        Me.txtEmergencyNum6.CanGrow = False
        Me.txtEmergencyNum6.DataField = "EmergencyNum"
        Me.txtEmergencyNum6.Height = 0.157!
        Me.txtEmergencyNum6.Left = 5.339!
        Me.txtEmergencyNum6.Name = "txtEmergencyNum6"
        Me.txtEmergencyNum6.Style = "font-size: 8pt; text-align: left; white-space: nowrap"
        Me.txtEmergencyNum6.Text = "EmergencyNum"
        Me.txtEmergencyNum6.Top = 6.02!
        Me.txtEmergencyNum6.Width = 1.325!
        '
        'txtGround7
        '
        Me.txtGround7.Height = 0.18125!
        Me.txtGround7.HyperLink = ""
        Me.txtGround7.Left = 2.469445!
        Me.txtGround7.Name = "txtGround7"
        Me.txtGround7.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtGround7.Text = "XXXXXX"
        Me.txtGround7.Top = 8.458333!
        Me.txtGround7.Width = 0.4833333!
        '
        'txtGround8
        '
        Me.txtGround8.Height = 0.18125!
        Me.txtGround8.HyperLink = ""
        Me.txtGround8.Left = 6.620833!
        Me.txtGround8.Name = "txtGround8"
        Me.txtGround8.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtGround8.Text = "XXXXXX"
        Me.txtGround8.Top = 8.458333!
        Me.txtGround8.Width = 0.4833333!
        '
        'txtCargo7
        '
        Me.txtCargo7.Height = 0.18125!
        Me.txtCargo7.HyperLink = ""
        Me.txtCargo7.Left = 2.975!
        Me.txtCargo7.Name = "txtCargo7"
        Me.txtCargo7.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtCargo7.Text = "XXXXXX"
        Me.txtCargo7.Top = 8.458333!
        Me.txtCargo7.Width = 0.48!
        '
        'txtCargo8
        '
        Me.txtCargo8.Height = 0.18125!
        Me.txtCargo8.HyperLink = ""
        Me.txtCargo8.Left = 7.114583!
        Me.txtCargo8.Name = "txtCargo8"
        Me.txtCargo8.Style = "font-size: 12pt; font-weight: bold; text-align: left"
        Me.txtCargo8.Text = "XXXXXX"
        Me.txtCargo8.Top = 8.458333!
        Me.txtCargo8.Width = 0.48!
        '
        'txtEmergencyNum1
        '
        Me.txtEmergencyNum1.CanGrow = False
        Me.txtEmergencyNum1.DataField = "EmergencyNum"
        Me.txtEmergencyNum1.Height = 0.1574444!
        Me.txtEmergencyNum1.Left = 1.147222!
        Me.txtEmergencyNum1.Name = "txtEmergencyNum1"
        Me.txtEmergencyNum1.Style = "font-size: 8pt; text-align: left; white-space: nowrap"
        Me.txtEmergencyNum1.Text = "EmergencyNum"
        Me.txtEmergencyNum1.Top = 0.1555556!
        Me.txtEmergencyNum1.Width = 1.324778!
        '
        'txtEmergencyNum2
        '
        Me.txtEmergencyNum2.CanGrow = False
        Me.txtEmergencyNum2.DataField = "EmergencyNum"
        Me.txtEmergencyNum2.Height = 0.157!
        Me.txtEmergencyNum2.Left = 5.356945!
        Me.txtEmergencyNum2.Name = "txtEmergencyNum2"
        Me.txtEmergencyNum2.Style = "font-size: 8pt; text-align: left; white-space: nowrap"
        Me.txtEmergencyNum2.Text = "EmergencyNum"
        Me.txtEmergencyNum2.Top = 0.1555556!
        Me.txtEmergencyNum2.Width = 1.324778!
        '
        'txtEmergencyNum3
        '
        Me.txtEmergencyNum3.CanGrow = False
        Me.txtEmergencyNum3.DataField = "EmergencyNum"
        Me.txtEmergencyNum3.Height = 0.157!
        Me.txtEmergencyNum3.Left = 1.205556!
        Me.txtEmergencyNum3.Name = "txtEmergencyNum3"
        Me.txtEmergencyNum3.Style = "font-size: 8pt; text-align: left; white-space: nowrap"
        Me.txtEmergencyNum3.Text = "EmergencyNum"
        Me.txtEmergencyNum3.Top = 3.801389!
        Me.txtEmergencyNum3.Width = 1.325!
        '
        'txtEmergencyNum4
        '
        Me.txtEmergencyNum4.CanGrow = False
        Me.txtEmergencyNum4.DataField = "EmergencyNum"
        Me.txtEmergencyNum4.Height = 0.157!
        Me.txtEmergencyNum4.Left = 5.356945!
        Me.txtEmergencyNum4.Name = "txtEmergencyNum4"
        Me.txtEmergencyNum4.Style = "font-size: 8pt; text-align: left; white-space: nowrap"
        Me.txtEmergencyNum4.Text = "EmergencyNum"
        Me.txtEmergencyNum4.Top = 3.801389!
        Me.txtEmergencyNum4.Width = 1.325!
        '
        'txtEmergencyNum5
        '
        Me.txtEmergencyNum5.CanGrow = False
        Me.txtEmergencyNum5.DataField = "EmergencyNum"
        Me.txtEmergencyNum5.Height = 0.157!
        Me.txtEmergencyNum5.Left = 1.205556!
        Me.txtEmergencyNum5.Name = "txtEmergencyNum5"
        Me.txtEmergencyNum5.Style = "font-size: 8pt; text-align: left; white-space: nowrap"
        Me.txtEmergencyNum5.Text = "EmergencyNum"
        Me.txtEmergencyNum5.Top = 6.0375!
        Me.txtEmergencyNum5.Width = 1.325!
        '
        'txtEmergencyNum7
        '
        Me.txtEmergencyNum7.CanGrow = False
        Me.txtEmergencyNum7.DataField = "EmergencyNum"
        Me.txtEmergencyNum7.Height = 0.157!
        Me.txtEmergencyNum7.Left = 1.1875!
        Me.txtEmergencyNum7.Name = "txtEmergencyNum7"
        Me.txtEmergencyNum7.Style = "font-size: 8pt; text-align: left; white-space: nowrap"
        Me.txtEmergencyNum7.Text = "EmergencyNum"
        Me.txtEmergencyNum7.Top = 8.28125!
        Me.txtEmergencyNum7.Width = 1.325!
        '
        'txtEmergencyNum8
        '
        Me.txtEmergencyNum8.CanGrow = False
        Me.txtEmergencyNum8.DataField = "EmergencyNum"
        Me.txtEmergencyNum8.Height = 0.157!
        Me.txtEmergencyNum8.Left = 5.376389!
        Me.txtEmergencyNum8.Name = "txtEmergencyNum8"
        Me.txtEmergencyNum8.Style = "font-size: 8pt; text-align: left; white-space: nowrap"
        Me.txtEmergencyNum8.Text = "EmergencyNum"
        Me.txtEmergencyNum8.Top = 8.293056!
        Me.txtEmergencyNum8.Width = 1.325!
        '
        'txtCustName8
        '
        Me.txtCustName8.CanGrow = False
        Me.txtCustName8.DataField = "CUSTNAME"
        Me.txtCustName8.Height = 0.1458333!
        Me.txtCustName8.Left = 4.208333!
        Me.txtCustName8.Name = "txtCustName8"
        Me.txtCustName8.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName8.Text = "CUSTNAME"
        Me.txtCustName8.Top = 8.59375!
        Me.txtCustName8.Width = 2.3125!
        '
        'txtCustName7
        '
        Me.txtCustName7.CanGrow = False
        Me.txtCustName7.DataField = "CUSTNAME"
        Me.txtCustName7.Height = 0.1458333!
        Me.txtCustName7.Left = 0.04166667!
        Me.txtCustName7.Name = "txtCustName7"
        Me.txtCustName7.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName7.Text = "CUSTNAME"
        Me.txtCustName7.Top = 8.583333!
        Me.txtCustName7.Width = 2.3125!
        '
        'txtCustName6
        '
        Me.txtCustName6.CanGrow = False
        Me.txtCustName6.DataField = "CUSTNAME"
        Me.txtCustName6.Height = 0.15625!
        Me.txtCustName6.Left = 4.229278!
        Me.txtCustName6.Name = "txtCustName6"
        Me.txtCustName6.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName6.Text = "CUSTNAME"
        Me.txtCustName6.Top = 6.3325!
        Me.txtCustName6.Width = 2.25!
        '
        'txtCustName5
        '
        Me.txtCustName5.CanGrow = False
        Me.txtCustName5.DataField = "CUSTNAME"
        Me.txtCustName5.Height = 0.15625!
        Me.txtCustName5.Left = 0.04166667!
        Me.txtCustName5.Name = "txtCustName5"
        Me.txtCustName5.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName5.Text = "CUSTNAME"
        Me.txtCustName5.Top = 6.322917!
        Me.txtCustName5.Width = 2.25!
        '
        'txtCustName4
        '
        Me.txtCustName4.CanGrow = False
        Me.txtCustName4.DataField = "CUSTNAME"
        Me.txtCustName4.Height = 0.15625!
        Me.txtCustName4.Left = 4.208333!
        Me.txtCustName4.Name = "txtCustName4"
        Me.txtCustName4.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName4.Text = "CUSTNAME"
        Me.txtCustName4.Top = 4.0625!
        Me.txtCustName4.Width = 2.3125!
        '
        'txtCustName3
        '
        Me.txtCustName3.CanGrow = False
        Me.txtCustName3.DataField = "CUSTNAME"
        Me.txtCustName3.Height = 0.1458333!
        Me.txtCustName3.Left = 0.05208333!
        Me.txtCustName3.Name = "txtCustName3"
        Me.txtCustName3.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName3.Text = "CUSTNAME"
        Me.txtCustName3.Top = 4.0625!
        Me.txtCustName3.Width = 2.3125!
        '
        'txtCustName2
        '
        Me.txtCustName2.CanGrow = False
        Me.txtCustName2.DataField = "CUSTNAME"
        Me.txtCustName2.Height = 0.1458333!
        Me.txtCustName2.Left = 4.21875!
        Me.txtCustName2.Name = "txtCustName2"
        Me.txtCustName2.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName2.Text = "CUSTNAME"
        Me.txtCustName2.Top = 0.4270833!
        Me.txtCustName2.Width = 2.3125!
        '
        'txtCustName1
        '
        Me.txtCustName1.CanGrow = False
        Me.txtCustName1.DataField = "CUSTNAME"
        Me.txtCustName1.Height = 0.1458333!
        Me.txtCustName1.Left = 0.0625!
        Me.txtCustName1.Name = "txtCustName1"
        Me.txtCustName1.Style = "font-size: 8pt; text-align: left"
        Me.txtCustName1.Text = "CUSTNAME"
        Me.txtCustName1.Top = 0.4270833!
        Me.txtCustName1.Width = 2.25!
        '
        'txtHZones
        '
        Me.txtHZones.CanGrow = False
        Me.txtHZones.DataField = "HZonesAndClasses"
        Me.txtHZones.Height = 0.1569444!
        Me.txtHZones.Left = 0.03888889!
        Me.txtHZones.Name = "txtHZones"
        Me.txtHZones.Style = "text-align: left"
        Me.txtHZones.Text = "HZonesAndClasses"
        Me.txtHZones.Top = 3.325!
        Me.txtHZones.Width = 3.383333!
        '
        'txtUPSNum1
        '
        Me.txtUPSNum1.Height = 0.1888889!
        Me.txtUPSNum1.Left = 0.03125!
        Me.txtUPSNum1.Name = "txtUPSNum1"
        Me.txtUPSNum1.Style = "font-size: 8pt; text-align: left"
        Me.txtUPSNum1.Text = "UPSNum"
        Me.txtUPSNum1.Top = 0.15625!
        Me.txtUPSNum1.Width = 1.047222!
        '
        'txtUPSNum2
        '
        Me.txtUPSNum2.Height = 0.1888889!
        Me.txtUPSNum2.Left = 4.209028!
        Me.txtUPSNum2.Name = "txtUPSNum2"
        Me.txtUPSNum2.Style = "font-size: 8pt; text-align: left"
        Me.txtUPSNum2.Text = "UPSNum"
        Me.txtUPSNum2.Top = 0.1611111!
        Me.txtUPSNum2.Width = 1.047222!
        '
        'txtUPSNum3
        '
        Me.txtUPSNum3.Height = 0.1888889!
        Me.txtUPSNum3.Left = 0.04027778!
        Me.txtUPSNum3.Name = "txtUPSNum3"
        Me.txtUPSNum3.Style = "font-size: 8pt; text-align: left"
        Me.txtUPSNum3.Text = "UPSNum"
        Me.txtUPSNum3.Top = 3.80625!
        Me.txtUPSNum3.Width = 1.047222!
        '
        'txtUPSNum4
        '
        Me.txtUPSNum4.Height = 0.1888889!
        Me.txtUPSNum4.Left = 4.209028!
        Me.txtUPSNum4.Name = "txtUPSNum4"
        Me.txtUPSNum4.Style = "font-size: 8pt; text-align: left"
        Me.txtUPSNum4.Text = "UPSNum"
        Me.txtUPSNum4.Top = 3.80625!
        Me.txtUPSNum4.Width = 1.047222!
        '
        'txtUPSNum5
        '
        Me.txtUPSNum5.Height = 0.1888889!
        Me.txtUPSNum5.Left = 0.04027778!
        Me.txtUPSNum5.Name = "txtUPSNum5"
        Me.txtUPSNum5.Style = "font-size: 8pt; text-align: left"
        Me.txtUPSNum5.Text = "UPSNum"
        Me.txtUPSNum5.Top = 6.041667!
        Me.txtUPSNum5.Width = 1.047222!
        '
        'txtUPSNum6
        '
        Me.txtUPSNum6.Height = 0.1888889!
        Me.txtUPSNum6.Left = 4.218861!
        Me.txtUPSNum6.Name = "txtUPSNum6"
        Me.txtUPSNum6.Style = "font-size: 8pt; text-align: left"
        Me.txtUPSNum6.Text = "UPSNum"
        Me.txtUPSNum6.Top = 6.02!
        Me.txtUPSNum6.Width = 1.047222!
        '
        'txtUPSNum7
        '
        Me.txtUPSNum7.Height = 0.1888889!
        Me.txtUPSNum7.Left = 0.04027778!
        Me.txtUPSNum7.Name = "txtUPSNum7"
        Me.txtUPSNum7.Style = "font-size: 8pt; text-align: left"
        Me.txtUPSNum7.Text = "UPSNum"
        Me.txtUPSNum7.Top = 8.277083!
        Me.txtUPSNum7.Width = 1.047222!
        '
        'txtUPSNum8
        '
        Me.txtUPSNum8.Height = 0.1888889!
        Me.txtUPSNum8.Left = 4.209028!
        Me.txtUPSNum8.Name = "txtUPSNum8"
        Me.txtUPSNum8.Style = "font-size: 8pt; text-align: left"
        Me.txtUPSNum8.Text = "UPSNum"
        Me.txtUPSNum8.Top = 8.277083!
        Me.txtUPSNum8.Width = 1.047222!
        '
        'txtShippingName1
        '
        Me.txtShippingName1.Height = 1.3125!
        Me.txtShippingName1.Left = 0.03125!
        Me.txtShippingName1.Name = "txtShippingName1"
        Me.txtShippingName1.Style = "font-size: 8pt"
        Me.txtShippingName1.Text = "Shipping Name"
        Me.txtShippingName1.Top = 0.65625!
        Me.txtShippingName1.Width = 3.4!
        '
        'txtShippingName2
        '
        Me.txtShippingName2.Height = 1.25!
        Me.txtShippingName2.Left = 4.21875!
        Me.txtShippingName2.Name = "txtShippingName2"
        Me.txtShippingName2.Style = "font-size: 8pt"
        Me.txtShippingName2.Text = "Shipping Name"
        Me.txtShippingName2.Top = 0.65625!
        Me.txtShippingName2.Width = 3.4!
        '
        'txtShippingName3
        '
        Me.txtShippingName3.Height = 1.625!
        Me.txtShippingName3.Left = 0.03125!
        Me.txtShippingName3.Name = "txtShippingName3"
        Me.txtShippingName3.Style = "font-size: 8pt"
        Me.txtShippingName3.Text = "Shipping Name"
        Me.txtShippingName3.Top = 4.28125!
        Me.txtShippingName3.Width = 3.4!
        '
        'txtShippingName4
        '
        Me.txtShippingName4.Height = 1.5625!
        Me.txtShippingName4.Left = 4.21875!
        Me.txtShippingName4.Name = "txtShippingName4"
        Me.txtShippingName4.Style = "font-size: 8pt"
        Me.txtShippingName4.Text = "Shipping Name"
        Me.txtShippingName4.Top = 4.28125!
        Me.txtShippingName4.Width = 3.4!
        '
        'txtShippingName5
        '
        Me.txtShippingName5.Height = 1.625!
        Me.txtShippingName5.Left = 0.03125!
        Me.txtShippingName5.Name = "txtShippingName5"
        Me.txtShippingName5.Style = "font-size: 8pt"
        Me.txtShippingName5.Text = "Shipping Name"
        Me.txtShippingName5.Top = 6.53125!
        Me.txtShippingName5.Width = 3.4!
        '
        'txtShippingName6
        '
        Me.txtShippingName6.Height = 1.625!
        Me.txtShippingName6.Left = 4.21875!
        Me.txtShippingName6.Name = "txtShippingName6"
        Me.txtShippingName6.Style = "font-size: 8pt"
        Me.txtShippingName6.Text = "Shipping Name"
        Me.txtShippingName6.Top = 6.53125!
        Me.txtShippingName6.Width = 3.4!
        '
        'txtShippingName7
        '
        Me.txtShippingName7.Height = 0.4347506!
        Me.txtShippingName7.Left = 0.03125!
        Me.txtShippingName7.Name = "txtShippingName7"
        Me.txtShippingName7.Style = "font-size: 8pt"
        Me.txtShippingName7.Text = "Shipping Name"
        Me.txtShippingName7.Top = 8.78125!
        Me.txtShippingName7.Width = 3.4!
        '
        'txtShippingName8
        '
        Me.txtShippingName8.Height = 0.4347506!
        Me.txtShippingName8.Left = 4.21875!
        Me.txtShippingName8.Name = "txtShippingName8"
        Me.txtShippingName8.Style = "font-size: 8pt"
        Me.txtShippingName8.Text = "Shipping Name"
        Me.txtShippingName8.Top = 8.78125!
        Me.txtShippingName8.Width = 3.4!
        '
        'txtER1
        '
        Me.txtER1.CanGrow = False
        Me.txtER1.DataField = "FedExShipperName"
        Me.txtER1.Height = 0.125!
        Me.txtER1.Left = 0.8645833!
        Me.txtER1.Name = "txtER1"
        Me.txtER1.Style = "font-size: 6pt; text-align: left"
        Me.txtER1.Text = "FedExShipperName"
        Me.txtER1.Top = 0.3229167!
        Me.txtER1.Width = 1.4375!
        '
        'txtER2
        '
        Me.txtER2.CanGrow = False
        Me.txtER2.DataField = "FedExShipperName"
        Me.txtER2.Height = 0.125!
        Me.txtER2.Left = 5.09375!
        Me.txtER2.Name = "txtER2"
        Me.txtER2.Style = "font-size: 6pt; text-align: left"
        Me.txtER2.Text = "FedExShipperName"
        Me.txtER2.Top = 0.3125!
        Me.txtER2.Width = 1.4375!
        '
        'txtER3
        '
        Me.txtER3.CanGrow = False
        Me.txtER3.DataField = "FedExShipperName"
        Me.txtER3.Height = 0.125!
        Me.txtER3.Left = 0.9166667!
        Me.txtER3.Name = "txtER3"
        Me.txtER3.Style = "font-size: 6pt; text-align: left"
        Me.txtER3.Text = "FedExShipperName"
        Me.txtER3.Top = 3.958333!
        Me.txtER3.Width = 1.4375!
        '
        'txtER4
        '
        Me.txtER4.CanGrow = False
        Me.txtER4.DataField = "FedExShipperName"
        Me.txtER4.Height = 0.125!
        Me.txtER4.Left = 5.083333!
        Me.txtER4.Name = "txtER4"
        Me.txtER4.Style = "font-size: 6pt; text-align: left"
        Me.txtER4.Text = "FedExShipperName"
        Me.txtER4.Top = 3.947917!
        Me.txtER4.Width = 1.4375!
        '
        'txtER6
        '
        Me.txtER6.CanGrow = False
        Me.txtER6.DataField = "FedExShipperName"
        Me.txtER6.Height = 0.125!
        Me.txtER6.Left = 5.041778!
        Me.txtER6.Name = "txtER6"
        Me.txtER6.Style = "font-size: 6pt; text-align: left"
        Me.txtER6.Text = "FedExShipperName"
        Me.txtER6.Top = 6.2075!
        Me.txtER6.Width = 1.4375!
        '
        'txtER5
        '
        Me.txtER5.CanGrow = False
        Me.txtER5.DataField = "FedExShipperName"
        Me.txtER5.Height = 0.125!
        Me.txtER5.Left = 0.8645833!
        Me.txtER5.Name = "txtER5"
        Me.txtER5.Style = "font-size: 6pt; text-align: left"
        Me.txtER5.Text = "FedExShipperName"
        Me.txtER5.Top = 6.208333!
        Me.txtER5.Width = 1.4375!
        '
        'txtER7
        '
        Me.txtER7.CanGrow = False
        Me.txtER7.DataField = "FedExShipperName"
        Me.txtER7.Height = 0.125!
        Me.txtER7.Left = 0.9166667!
        Me.txtER7.Name = "txtER7"
        Me.txtER7.Style = "font-size: 6pt; text-align: left"
        Me.txtER7.Text = "FedExShipperName"
        Me.txtER7.Top = 8.46875!
        Me.txtER7.Width = 1.4375!
        '
        'txtER8
        '
        Me.txtER8.CanGrow = False
        Me.txtER8.DataField = "FedExShipperName"
        Me.txtER8.Height = 0.125!
        Me.txtER8.Left = 5.09375!
        Me.txtER8.Name = "txtER8"
        Me.txtER8.Style = "font-size: 6pt; text-align: left"
        Me.txtER8.Text = "FedExShipperName"
        Me.txtER8.Top = 8.458333!
        Me.txtER8.Width = 1.4375!
        '
        'txtHZonesBarCode
        '
        Me.txtHZonesBarCode.DataField = "CustName"
        Me.txtHZonesBarCode.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.txtHZonesBarCode.Height = 0.1610003!
        Me.txtHZonesBarCode.Left = 0.649!
        Me.txtHZonesBarCode.Name = "txtHZonesBarCode"
        Me.txtHZonesBarCode.QRCode.EncodingCodePage = CType(65001, Long)
        Me.txtHZonesBarCode.QRCode.Version = 1
        Me.txtHZonesBarCode.QuietZoneBottom = 0!
        Me.txtHZonesBarCode.QuietZoneLeft = 0!
        Me.txtHZonesBarCode.QuietZoneRight = 0!
        Me.txtHZonesBarCode.QuietZoneTop = 0!
        Me.txtHZonesBarCode.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Code39
        Me.txtHZonesBarCode.Text = "Barcode1"
        Me.txtHZonesBarCode.Top = 2.021!
        Me.txtHZonesBarCode.Width = 2.134!
        '
        'Section4
        '
        Me.Section4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Section4.Height = 0.0!
        Me.Section4.KeepTogether = True
        Me.Section4.Name = "Section4"
        '
        'UPSLaserForm
        '
        Me.MasterReport = False
        xmlDataSource1.FileURL = "C:\Inetpub\wwwroot\HazWeb\Reports\Data\Statement.xml"
        xmlDataSource1.RecordsetPattern = "//UPSLaserFormData"
        Me.DataSource = xmlDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.55!
        Me.PageSettings.Margins.Left = 0.25!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.666667!
        Me.Sections.Add(Me.Section3)
        Me.Sections.Add(Me.Section5)
        Me.Sections.Add(Me.Section4)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtGround2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGround1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintDate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintDate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGround3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGround4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGround5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGround6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmergencyNum6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGround7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGround8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo8, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.txtHZones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSNum1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSNum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSNum3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSNum4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSNum5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSNum6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSNum7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSNum8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtER1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtER2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtER3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtER4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtER6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtER5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtER7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtER8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Section5 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Section3 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents txtGround2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCargo2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtGround1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCargo1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPrintDate1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPrintDate2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtGround3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCargo3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtGround4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCargo4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtGround5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtGround6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCargo5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCargo6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtEmergencyNum6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtGround7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtGround8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCargo7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCargo8 As GrapeCity.ActiveReports.SectionReportModel.Label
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
    Friend WithEvents txtHZones As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUPSNum1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUPSNum2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUPSNum3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUPSNum4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUPSNum5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUPSNum6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUPSNum7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUPSNum8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Friend WithEvents txtER1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtER2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtER3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtER4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtER6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtER5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtER7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtER8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtHZonesBarCode As GrapeCity.ActiveReports.SectionReportModel.Barcode
End Class
