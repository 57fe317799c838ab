Imports System.ComponentModel
Imports System.Drawing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UPSCrossLaserForm
    Inherits GrapeCity.ActiveReports.SectionReport

    'Report overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UPSCrossLaserForm))
        Me.Section5 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Section3 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.txtShippingName6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.txtCustName6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCAAddress1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCAAddress2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCAAddress3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCAAddress4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCAAddress5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCAAddress6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Section4 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtShippingName6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtShippingName5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtShippingName4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtShippingName3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtShippingName2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtShippingName1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Field8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPrintDate1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Field7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPrintDate2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtEmergencyNum6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtEmergencyNum1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtEmergencyNum2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtEmergencyNum3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtEmergencyNum4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtEmergencyNum5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCustName6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCustName5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCustName4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCustName3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCustName2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCustName1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtUPSNum1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtUPSNum2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtUPSNum3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtUPSNum4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtUPSNum5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtUPSNum6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCAAddress1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCAAddress2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCAAddress3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCAAddress4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCAAddress5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCAAddress6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
        '
        'Section5
        '
        Me.Section5.Height = 0!
        Me.Section5.KeepTogether = true
        Me.Section5.Name = "Section5"
        '
        'Section3
        '
        Me.Section3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtShippingName6, Me.txtShippingName5, Me.txtShippingName4, Me.txtShippingName3, Me.txtShippingName2, Me.txtShippingName1, Me.Field8, Me.txtPrintDate1, Me.Field7, Me.txtPrintDate2, Me.txtEmergencyNum6, Me.txtEmergencyNum1, Me.txtEmergencyNum2, Me.txtEmergencyNum3, Me.txtEmergencyNum4, Me.txtEmergencyNum5, Me.txtCustName6, Me.txtCustName5, Me.txtCustName4, Me.txtCustName3, Me.txtCustName2, Me.txtCustName1, Me.txtUPSNum1, Me.txtUPSNum2, Me.txtUPSNum3, Me.txtUPSNum4, Me.txtUPSNum5, Me.txtUPSNum6, Me.txtCAAddress1, Me.txtCAAddress2, Me.txtCAAddress3, Me.txtCAAddress4, Me.txtCAAddress5, Me.txtCAAddress6, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8})
        Me.Section3.Height = 10.36806!
        Me.Section3.Name = "Section3"
        '
        'txtShippingName6
        '
        Me.txtShippingName6.Height = 1!
        Me.txtShippingName6.Left = 4.383!
        Me.txtShippingName6.Name = "txtShippingName6"
        Me.txtShippingName6.Style = "font-size: 8pt"
        Me.txtShippingName6.Text = "Shipping Name"
        Me.txtShippingName6.Top = 8.961!
        Me.txtShippingName6.Width = 3.4!
        '
        'txtShippingName5
        '
        Me.txtShippingName5.Height = 1!
        Me.txtShippingName5.Left = 0.2810005!
        Me.txtShippingName5.Name = "txtShippingName5"
        Me.txtShippingName5.Style = "font-size: 8pt"
        Me.txtShippingName5.Text = "Shipping Name"
        Me.txtShippingName5.Top = 8.939999!
        Me.txtShippingName5.Width = 3.4!
        '
        'txtShippingName4
        '
        Me.txtShippingName4.Height = 1!
        Me.txtShippingName4.Left = 4.405!
        Me.txtShippingName4.Name = "txtShippingName4"
        Me.txtShippingName4.Style = "font-size: 8pt"
        Me.txtShippingName4.Text = "Shipping Name"
        Me.txtShippingName4.Top = 6.003!
        Me.txtShippingName4.Width = 3.4!
        '
        'txtShippingName3
        '
        Me.txtShippingName3.Height = 1!
        Me.txtShippingName3.Left = 0.28!
        Me.txtShippingName3.Name = "txtShippingName3"
        Me.txtShippingName3.Style = "font-size: 8pt"
        Me.txtShippingName3.Text = "Shipping Name"
        Me.txtShippingName3.Top = 6.000999!
        Me.txtShippingName3.Width = 3.4!
        '
        'txtShippingName2
        '
        Me.txtShippingName2.Height = 1.3125!
        Me.txtShippingName2.Left = 4.417!
        Me.txtShippingName2.Name = "txtShippingName2"
        Me.txtShippingName2.Style = "font-size: 8pt"
        Me.txtShippingName2.Text = "Shipping Name"
        Me.txtShippingName2.Top = 1.613!
        Me.txtShippingName2.Width = 3.4!
        '
        'txtShippingName1
        '
        Me.txtShippingName1.Height = 1.3125!
        Me.txtShippingName1.Left = 0.282!
        Me.txtShippingName1.Name = "txtShippingName1"
        Me.txtShippingName1.Style = "font-size: 8pt"
        Me.txtShippingName1.Text = "Shipping Name"
        Me.txtShippingName1.Top = 1.606!
        Me.txtShippingName1.Width = 3.4!
        '
        'Field8
        '
        Me.Field8.CanGrow = false
        Me.Field8.DataField = "EmployeeName"
        Me.Field8.Height = 0.1409722!
        Me.Field8.Left = 0.5520833!
        Me.Field8.Name = "Field8"
        Me.Field8.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field8.Text = "EmployeeName"
        Me.Field8.Top = 3.438333!
        Me.Field8.Width = 1.852778!
        '
        'txtPrintDate1
        '
        Me.txtPrintDate1.CanGrow = false
        Me.txtPrintDate1.DataField = "=System.DateTime.Now.ToString(""yyyy/MM/dd"")"
        Me.txtPrintDate1.Height = 0.1319444!
        Me.txtPrintDate1.Left = 2.800694!
        Me.txtPrintDate1.Name = "txtPrintDate1"
        Me.txtPrintDate1.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtPrintDate1.Text = "PrintDate"
        Me.txtPrintDate1.Top = 3.459167!
        Me.txtPrintDate1.Width = 0.7083333!
        '
        'Field7
        '
        Me.Field7.CanGrow = false
        Me.Field7.DataField = "EmployeeName"
        Me.Field7.Height = 0.1409722!
        Me.Field7.Left = 4.635417!
        Me.Field7.Name = "Field7"
        Me.Field7.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field7.Text = "EmployeeName"
        Me.Field7.Top = 3.438333!
        Me.Field7.Width = 1.852778!
        '
        'txtPrintDate2
        '
        Me.txtPrintDate2.CanGrow = false
        Me.txtPrintDate2.DataField = "=System.DateTime.Now.ToString(""yyyy/MM/dd"")"
        Me.txtPrintDate2.Height = 0.1319444!
        Me.txtPrintDate2.Left = 6.915278!
        Me.txtPrintDate2.Name = "txtPrintDate2"
        Me.txtPrintDate2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtPrintDate2.Text = "PrintDate"
        Me.txtPrintDate2.Top = 3.44875!
        Me.txtPrintDate2.Width = 0.7083333!
        '
        'txtEmergencyNum6
        '
        Me.txtEmergencyNum6.CanGrow = false
        Me.txtEmergencyNum6.DataField = "EmergencyNum"
        Me.txtEmergencyNum6.Height = 0.1409722!
        Me.txtEmergencyNum6.Left = 4.630557!
        Me.txtEmergencyNum6.Name = "txtEmergencyNum6"
        Me.txtEmergencyNum6.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtEmergencyNum6.Text = "EmergencyNum"
        Me.txtEmergencyNum6.Top = 8.002499!
        Me.txtEmergencyNum6.Width = 3.002083!
        '
        'txtEmergencyNum1
        '
        Me.txtEmergencyNum1.CanGrow = false
        Me.txtEmergencyNum1.DataField = "EmergencyNum"
        Me.txtEmergencyNum1.Height = 0.125!
        Me.txtEmergencyNum1.Left = 0.5638889!
        Me.txtEmergencyNum1.Name = "txtEmergencyNum1"
        Me.txtEmergencyNum1.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtEmergencyNum1.Text = "EmergencyNum"
        Me.txtEmergencyNum1.Top = 0.6848606!
        Me.txtEmergencyNum1.Width = 3.028472!
        '
        'txtEmergencyNum2
        '
        Me.txtEmergencyNum2.CanGrow = false
        Me.txtEmergencyNum2.DataField = "EmergencyNum"
        Me.txtEmergencyNum2.Height = 0.125!
        Me.txtEmergencyNum2.Left = 4.652083!
        Me.txtEmergencyNum2.Name = "txtEmergencyNum2"
        Me.txtEmergencyNum2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtEmergencyNum2.Text = "EmergencyNum"
        Me.txtEmergencyNum2.Top = 0.6848606!
        Me.txtEmergencyNum2.Width = 2.923611!
        '
        'txtEmergencyNum3
        '
        Me.txtEmergencyNum3.CanGrow = false
        Me.txtEmergencyNum3.DataField = "EmergencyNum"
        Me.txtEmergencyNum3.Height = 0.125!
        Me.txtEmergencyNum3.Left = 0.5520833!
        Me.txtEmergencyNum3.Name = "txtEmergencyNum3"
        Me.txtEmergencyNum3.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtEmergencyNum3.Text = "EmergencyNum"
        Me.txtEmergencyNum3.Top = 5.043333!
        Me.txtEmergencyNum3.Width = 2.891667!
        '
        'txtEmergencyNum4
        '
        Me.txtEmergencyNum4.CanGrow = false
        Me.txtEmergencyNum4.DataField = "EmergencyNum"
        Me.txtEmergencyNum4.Height = 0.1409722!
        Me.txtEmergencyNum4.Left = 4.648611!
        Me.txtEmergencyNum4.Name = "txtEmergencyNum4"
        Me.txtEmergencyNum4.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtEmergencyNum4.Text = "EmergencyNum"
        Me.txtEmergencyNum4.Top = 5.042639!
        Me.txtEmergencyNum4.Width = 2.984028!
        '
        'txtEmergencyNum5
        '
        Me.txtEmergencyNum5.CanGrow = false
        Me.txtEmergencyNum5.DataField = "EmergencyNum"
        Me.txtEmergencyNum5.Height = 0.125!
        Me.txtEmergencyNum5.Left = 0.5416672!
        Me.txtEmergencyNum5.Name = "txtEmergencyNum5"
        Me.txtEmergencyNum5.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtEmergencyNum5.Text = "EmergencyNum"
        Me.txtEmergencyNum5.Top = 8.002499!
        Me.txtEmergencyNum5.Width = 2.982639!
        '
        'txtCustName6
        '
        Me.txtCustName6.CanGrow = false
        Me.txtCustName6.DataField = "CustName"
        Me.txtCustName6.Height = 0.1263889!
        Me.txtCustName6.Left = 5.860417!
        Me.txtCustName6.Name = "txtCustName6"
        Me.txtCustName6.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCustName6.Text = "CustName"
        Me.txtCustName6.Top = 7.733749!
        Me.txtCustName6.Width = 1.777778!
        '
        'txtCustName5
        '
        Me.txtCustName5.CanGrow = false
        Me.txtCustName5.DataField = "CustName"
        Me.txtCustName5.Height = 0.1361111!
        Me.txtCustName5.Left = 1.731944!
        Me.txtCustName5.Name = "txtCustName5"
        Me.txtCustName5.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCustName5.Text = "CustName"
        Me.txtCustName5.Top = 7.71361!
        Me.txtCustName5.Width = 1.75625!
        '
        'txtCustName4
        '
        Me.txtCustName4.CanGrow = false
        Me.txtCustName4.DataField = "CustName"
        Me.txtCustName4.Height = 0.1458333!
        Me.txtCustName4.Left = 5.865972!
        Me.txtCustName4.Name = "txtCustName4"
        Me.txtCustName4.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCustName4.Text = "CustName"
        Me.txtCustName4.Top = 4.712778!
        Me.txtCustName4.Width = 1.746528!
        '
        'txtCustName3
        '
        Me.txtCustName3.CanGrow = false
        Me.txtCustName3.DataField = "CustName"
        Me.txtCustName3.Height = 0.1458333!
        Me.txtCustName3.Left = 1.731944!
        Me.txtCustName3.Name = "txtCustName3"
        Me.txtCustName3.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCustName3.Text = "CustName"
        Me.txtCustName3.Top = 4.712778!
        Me.txtCustName3.Width = 1.731944!
        '
        'txtCustName2
        '
        Me.txtCustName2.CanGrow = false
        Me.txtCustName2.DataField = "CustName"
        Me.txtCustName2.Height = 0.1458333!
        Me.txtCustName2.Left = 5.854861!
        Me.txtCustName2.Name = "txtCustName2"
        Me.txtCustName2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCustName2.Text = "CustName"
        Me.txtCustName2.Top = 0.3654162!
        Me.txtCustName2.Width = 1.717361!
        '
        'txtCustName1
        '
        Me.txtCustName1.CanGrow = false
        Me.txtCustName1.DataField = "CustName"
        Me.txtCustName1.Height = 0.1458333!
        Me.txtCustName1.Left = 1.729167!
        Me.txtCustName1.Name = "txtCustName1"
        Me.txtCustName1.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCustName1.Text = "CustName"
        Me.txtCustName1.Top = 0.3862495!
        Me.txtCustName1.Width = 1.835417!
        '
        'txtUPSNum1
        '
        Me.txtUPSNum1.Height = 0.1263889!
        Me.txtUPSNum1.Left = 0.5534722!
        Me.txtUPSNum1.Name = "txtUPSNum1"
        Me.txtUPSNum1.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtUPSNum1.Text = "UPSNum"
        Me.txtUPSNum1.Top = 0.3987495!
        Me.txtUPSNum1.Width = 1.047222!
        '
        'txtUPSNum2
        '
        Me.txtUPSNum2.Height = 0.1263889!
        Me.txtUPSNum2.Left = 4.645833!
        Me.txtUPSNum2.Name = "txtUPSNum2"
        Me.txtUPSNum2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtUPSNum2.Text = "UPSNum"
        Me.txtUPSNum2.Top = 0.3883328!
        Me.txtUPSNum2.Width = 1.047222!
        '
        'txtUPSNum3
        '
        Me.txtUPSNum3.Height = 0.1263889!
        Me.txtUPSNum3.Left = 0.5534722!
        Me.txtUPSNum3.Name = "txtUPSNum3"
        Me.txtUPSNum3.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtUPSNum3.Text = "UPSNum"
        Me.txtUPSNum3.Top = 4.71486!
        Me.txtUPSNum3.Width = 1.047222!
        '
        'txtUPSNum4
        '
        Me.txtUPSNum4.Height = 0.1263889!
        Me.txtUPSNum4.Left = 4.646528!
        Me.txtUPSNum4.Name = "txtUPSNum4"
        Me.txtUPSNum4.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtUPSNum4.Text = "UPSNum"
        Me.txtUPSNum4.Top = 4.714167!
        Me.txtUPSNum4.Width = 1.047222!
        '
        'txtUPSNum5
        '
        Me.txtUPSNum5.Height = 0.1263889!
        Me.txtUPSNum5.Left = 0.5437505!
        Me.txtUPSNum5.Name = "txtUPSNum5"
        Me.txtUPSNum5.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtUPSNum5.Text = "UPSNum"
        Me.txtUPSNum5.Top = 7.71361!
        Me.txtUPSNum5.Width = 1.047222!
        '
        'txtUPSNum6
        '
        Me.txtUPSNum6.Height = 0.1263889!
        Me.txtUPSNum6.Left = 4.631946!
        Me.txtUPSNum6.Name = "txtUPSNum6"
        Me.txtUPSNum6.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtUPSNum6.Text = "UPSNum"
        Me.txtUPSNum6.Top = 7.733749!
        Me.txtUPSNum6.Width = 1.047222!
        '
        'txtCAAddress1
        '
        Me.txtCAAddress1.Height = 0.6423611!
        Me.txtCAAddress1.HyperLink = Nothing
        Me.txtCAAddress1.Left = 0.7048611!
        Me.txtCAAddress1.Name = "txtCAAddress1"
        Me.txtCAAddress1.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCAAddress1.Text = "CAAddress"
        Me.txtCAAddress1.Top = 0.8661106!
        Me.txtCAAddress1.Width = 3.309722!
        '
        'txtCAAddress2
        '
        Me.txtCAAddress2.Height = 0.6423611!
        Me.txtCAAddress2.HyperLink = Nothing
        Me.txtCAAddress2.Left = 4.853472!
        Me.txtCAAddress2.Name = "txtCAAddress2"
        Me.txtCAAddress2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCAAddress2.Text = "CAAddress"
        Me.txtCAAddress2.Top = 0.8459718!
        Me.txtCAAddress2.Width = 3.061111!
        '
        'txtCAAddress3
        '
        Me.txtCAAddress3.Height = 0.6423611!
        Me.txtCAAddress3.HyperLink = Nothing
        Me.txtCAAddress3.Left = 0.6875!
        Me.txtCAAddress3.Name = "txtCAAddress3"
        Me.txtCAAddress3.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCAAddress3.Text = "CAAddress"
        Me.txtCAAddress3.Top = 5.2725!
        Me.txtCAAddress3.Width = 3.360417!
        '
        'txtCAAddress4
        '
        Me.txtCAAddress4.Height = 0.6423611!
        Me.txtCAAddress4.HyperLink = Nothing
        Me.txtCAAddress4.Left = 4.8125!
        Me.txtCAAddress4.Name = "txtCAAddress4"
        Me.txtCAAddress4.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCAAddress4.Text = "CAAddress" & vbLf
        Me.txtCAAddress4.Top = 5.24125!
        Me.txtCAAddress4.Width = 3.303472!
        '
        'txtCAAddress5
        '
        Me.txtCAAddress5.Height = 0.6423611!
        Me.txtCAAddress5.HyperLink = Nothing
        Me.txtCAAddress5.Left = 0.6875005!
        Me.txtCAAddress5.Name = "txtCAAddress5"
        Me.txtCAAddress5.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCAAddress5.Text = "CAAddress" & vbLf & vbLf
        Me.txtCAAddress5.Top = 8.242083!
        Me.txtCAAddress5.Width = 3.3!
        '
        'txtCAAddress6
        '
        Me.txtCAAddress6.Height = 0.6423611!
        Me.txtCAAddress6.HyperLink = Nothing
        Me.txtCAAddress6.Left = 4.802083!
        Me.txtCAAddress6.Name = "txtCAAddress6"
        Me.txtCAAddress6.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtCAAddress6.Text = "CAAddress" & vbLf & vbLf & vbLf & vbLf
        Me.txtCAAddress6.Top = 8.242083!
        Me.txtCAAddress6.Width = 3.29375!
        '
        'Section4
        '
        Me.Section4.Height = 0!
        Me.Section4.KeepTogether = true
        Me.Section4.Name = "Section4"
        '
        'TextBox1
        '
        Me.TextBox1.CanGrow = false
        Me.TextBox1.DataField = "EmployeeName"
        Me.TextBox1.Height = 0.1409722!
        Me.TextBox1.Left = 0.551!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.TextBox1.Text = "EmployeeName"
        Me.TextBox1.Top = 7.214!
        Me.TextBox1.Width = 1.852778!
        '
        'TextBox2
        '
        Me.TextBox2.CanGrow = false
        Me.TextBox2.DataField = "=System.DateTime.Now.ToString(""yyyy/MM/dd"")"
        Me.TextBox2.Height = 0.1319444!
        Me.TextBox2.Left = 2.8!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.TextBox2.Text = "PrintDate"
        Me.TextBox2.Top = 7.214!
        Me.TextBox2.Width = 0.7083333!
        '
        'TextBox3
        '
        Me.TextBox3.CanGrow = false
        Me.TextBox3.DataField = "EmployeeName"
        Me.TextBox3.Height = 0.1409722!
        Me.TextBox3.Left = 4.634!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.TextBox3.Text = "EmployeeName"
        Me.TextBox3.Top = 7.214!
        Me.TextBox3.Width = 1.852778!
        '
        'TextBox4
        '
        Me.TextBox4.CanGrow = false
        Me.TextBox4.DataField = "=System.DateTime.Now.ToString(""yyyy/MM/dd"")"
        Me.TextBox4.Height = 0.1319444!
        Me.TextBox4.Left = 6.914!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.TextBox4.Text = "PrintDate"
        Me.TextBox4.Top = 7.214!
        Me.TextBox4.Width = 0.7083333!
        '
        'TextBox5
        '
        Me.TextBox5.CanGrow = false
        Me.TextBox5.DataField = "EmployeeName"
        Me.TextBox5.Height = 0.1409722!
        Me.TextBox5.Left = 0.551!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.TextBox5.Text = "EmployeeName"
        Me.TextBox5.Top = 10.172!
        Me.TextBox5.Width = 1.852778!
        '
        'TextBox6
        '
        Me.TextBox6.CanGrow = false
        Me.TextBox6.DataField = "=System.DateTime.Now.ToString(""yyyy/MM/dd"")"
        Me.TextBox6.Height = 0.1319444!
        Me.TextBox6.Left = 2.79961!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.TextBox6.Text = "PrintDate"
        Me.TextBox6.Top = 10.172!
        Me.TextBox6.Width = 0.7083333!
        '
        'TextBox7
        '
        Me.TextBox7.CanGrow = false
        Me.TextBox7.DataField = "EmployeeName"
        Me.TextBox7.Height = 0.1409722!
        Me.TextBox7.Left = 4.634333!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.TextBox7.Text = "EmployeeName"
        Me.TextBox7.Top = 10.172!
        Me.TextBox7.Width = 1.852778!
        '
        'TextBox8
        '
        Me.TextBox8.CanGrow = false
        Me.TextBox8.DataField = "=System.DateTime.Now.ToString(""yyyy/MM/dd"")"
        Me.TextBox8.Height = 0.1319444!
        Me.TextBox8.Left = 6.914195!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.TextBox8.Text = "PrintDate"
        Me.TextBox8.Top = 10.17242!
        Me.TextBox8.Width = 0.7083333!
        '
        'UPSCrossLaserForm
        '
        Me.MasterReport = false
        Me.PageSettings.DefaultPaperSize = false
        Me.PageSettings.Margins.Bottom = 0.1!
        Me.PageSettings.Margins.Left = 0.25!
        Me.PageSettings.Margins.Right = 0.25!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8!
        Me.Sections.Add(Me.Section3)
        Me.Sections.Add(Me.Section5)
        Me.Sections.Add(Me.Section4)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font"& _ 
            "-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtShippingName6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShippingName5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShippingName4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShippingName3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShippingName2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShippingName1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Field8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPrintDate1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Field7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPrintDate2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtEmergencyNum6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtEmergencyNum1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtEmergencyNum2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtEmergencyNum3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtEmergencyNum4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtEmergencyNum5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustName6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustName5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustName4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustName3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustName2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustName1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtUPSNum1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtUPSNum2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtUPSNum3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtUPSNum4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtUPSNum5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtUPSNum6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCAAddress1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCAAddress2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCAAddress3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCAAddress4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCAAddress5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCAAddress6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit

End Sub
    Private WithEvents Section5 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Section3 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Field8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPrintDate1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPrintDate2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmergencyNum6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmergencyNum1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmergencyNum2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmergencyNum3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmergencyNum4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmergencyNum5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustName6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustName5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustName4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustName3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustName2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUPSNum1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUPSNum2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUPSNum3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUPSNum4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUPSNum5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUPSNum6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCAAddress1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCAAddress2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCAAddress3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCAAddress4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCAAddress5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCAAddress6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Section4 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents txtShippingName6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShippingName5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShippingName4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShippingName3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShippingName2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShippingName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
