<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MonthlyBilling
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MonthlyBilling))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtMonthYear = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCountOfShipments = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtYearShipDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMonthShipDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCountOfCFR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Text1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.grpHeader_CompanyID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpFooter_CompanyID = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.grpHeader_Department = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtDeptName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDepartment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.grpFooter_Department = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtTotalCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtMonthYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountOfShipments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearShipDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMonthShipDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountOfCFR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtMonthYear, Me.txtCountOfShipments, Me.Line1, Me.txtYearShipDate, Me.txtMonthShipDate, Me.txtCountOfCFR, Me.TextBox4, Me.TextBox5})
        Me.Detail.Height = 0.2!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtMonthYear
        '
        Me.txtMonthYear.Height = 0.125!
        Me.txtMonthYear.Left = 0!
        Me.txtMonthYear.Name = "txtMonthYear"
        Me.txtMonthYear.Style = "background-color: White; color: Black; font-family: Times New Roman; font-style:" &
    " italic; text-align: left"
        Me.txtMonthYear.Text = "Month/Year"
        Me.txtMonthYear.Top = 0!
        Me.txtMonthYear.Width = 2.034028!
        '
        'txtCountOfShipments
        '
        Me.txtCountOfShipments.DataField = "CountOfShipments"
        Me.txtCountOfShipments.Height = 0.1333333!
        Me.txtCountOfShipments.Left = 2.195139!
        Me.txtCountOfShipments.Name = "txtCountOfShipments"
        Me.txtCountOfShipments.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-" &
    "align: left"
        Me.txtCountOfShipments.Text = "CountOfShipments"
        Me.txtCountOfShipments.Top = 0!
        Me.txtCountOfShipments.Width = 0.6631944!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.02813891!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1520833!
        Me.Line1.Width = 4.529024!
        Me.Line1.X1 = 0.02813891!
        Me.Line1.X2 = 4.557163!
        Me.Line1.Y1 = 0.1520833!
        Me.Line1.Y2 = 0.1520833!
        '
        'txtYearShipDate
        '
        Me.txtYearShipDate.DataField = "YearShipDate"
        Me.txtYearShipDate.Height = 0.2!
        Me.txtYearShipDate.Left = 5.781!
        Me.txtYearShipDate.Name = "txtYearShipDate"
        Me.txtYearShipDate.Text = "TextBox1"
        Me.txtYearShipDate.Top = 0!
        Me.txtYearShipDate.Visible = False
        Me.txtYearShipDate.Width = 1.0!
        '
        'txtMonthShipDate
        '
        Me.txtMonthShipDate.DataField = "MonthShipDate"
        Me.txtMonthShipDate.Height = 0.2!
        Me.txtMonthShipDate.Left = 6.198!
        Me.txtMonthShipDate.Name = "txtMonthShipDate"
        Me.txtMonthShipDate.Text = "TextBox1"
        Me.txtMonthShipDate.Top = 0!
        Me.txtMonthShipDate.Visible = False
        Me.txtMonthShipDate.Width = 1.0!
        '
        'txtCountOfCFR
        '
        Me.txtCountOfCFR.DataField = "CountOfCFR"
        Me.txtCountOfCFR.Height = 0.1333333!
        Me.txtCountOfCFR.Left = 3.269!
        Me.txtCountOfCFR.Name = "txtCountOfCFR"
        Me.txtCountOfCFR.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text" &
    "-align: right"
        Me.txtCountOfCFR.Text = "CountOfCFR"
        Me.txtCountOfCFR.Top = 0!
        Me.txtCountOfCFR.Width = 0.397!
        '
        'TextBox4
        '
        Me.TextBox4.DataField = "CountOfIATA"
        Me.TextBox4.Height = 0.1333333!
        Me.TextBox4.Left = 3.694!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text" &
    "-align: right"
        Me.TextBox4.Text = "CountOfIATA"
        Me.TextBox4.Top = 0.008!
        Me.TextBox4.Width = 0.397!
        '
        'TextBox5
        '
        Me.TextBox5.DataField = "CountOfOther"
        Me.TextBox5.Height = 0.1333333!
        Me.TextBox5.Left = 4.113!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text" &
    "-align: right"
        Me.TextBox5.Text = "CountOfOther"
        Me.TextBox5.Top = 0!
        Me.TextBox5.Width = 0.397!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text1, Me.Label2, Me.Label3, Me.Label4})
        Me.PageHeader.Height = 0.3868056!
        Me.PageHeader.Name = "PageHeader"
        '
        'Text1
        '
        Me.Text1.Height = 0.2725833!
        Me.Text1.HyperLink = Nothing
        Me.Text1.Left = 0.06041666!
        Me.Text1.Name = "Text1"
        Me.Text1.Style = "background-color: White; color: Black; font-size: 16pt; font-weight: bold; text-a" &
    "lign: left"
        Me.Text1.Text = "Monthly Billing Report"
        Me.Text1.Top = 0.06041666!
        Me.Text1.Width = 2.638195!
        '
        'Label2
        '
        Me.Label2.Height = 0.15!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.269!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 8pt; font-style: normal; font-weight: normal; text-align: right"
        Me.Label2.Text = "CFR"
        Me.Label2.Top = 0.218!
        Me.Label2.Width = 0.397!
        '
        'Label3
        '
        Me.Label3.Height = 0.15!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 3.694!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 8pt; font-style: normal; font-weight: normal; text-align: right"
        Me.Label3.Text = "IATA"
        Me.Label3.Top = 0.218!
        Me.Label3.Width = 0.397!
        '
        'Label4
        '
        Me.Label4.Height = 0.15!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.113!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 8pt; font-style: normal; font-weight: normal; text-align: right"
        Me.Label4.Text = "Other"
        Me.Label4.Top = 0.21!
        Me.Label4.Width = 0.397!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.125!
        Me.PageFooter.Name = "PageFooter"
        '
        'grpHeader_CompanyID
        '
        Me.grpHeader_CompanyID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Field2, Me.Field1, Me.Line2})
        Me.grpHeader_CompanyID.DataField = "COMPANYID"
        Me.grpHeader_CompanyID.Height = 0.1972222!
        Me.grpHeader_CompanyID.KeepTogether = True
        Me.grpHeader_CompanyID.Name = "grpHeader_CompanyID"
        '
        'Field2
        '
        Me.Field2.CanGrow = False
        Me.Field2.DataField = "CompanyName"
        Me.Field2.Height = 0.145!
        Me.Field2.Left = 0.7854167!
        Me.Field2.Name = "Field2"
        Me.Field2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field2.Text = "CompanyName"
        Me.Field2.Top = 0!
        Me.Field2.Width = 3.343055!
        '
        'Field1
        '
        Me.Field1.CanGrow = False
        Me.Field1.DataField = "COMPANYID"
        Me.Field1.Height = 0.145!
        Me.Field1.Left = 0.02013889!
        Me.Field1.Name = "Field1"
        Me.Field1.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-a" &
    "lign: left"
        Me.Field1.Text = "COMPANYID"
        Me.Field1.Top = 0!
        Me.Field1.Width = 0.725!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.008!
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.161!
        Me.Line2.Width = 4.529024!
        Me.Line2.X1 = 0.008!
        Me.Line2.X2 = 4.537024!
        Me.Line2.Y1 = 0.161!
        Me.Line2.Y2 = 0.161!
        '
        'grpFooter_CompanyID
        '
        Me.grpFooter_CompanyID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.Label1, Me.Line3, Me.Line4, Me.TextBox2, Me.TextBox9, Me.TextBox10, Me.TextBox11})
        Me.grpFooter_CompanyID.Height = 0.3916667!
        Me.grpFooter_CompanyID.KeepTogether = True
        Me.grpFooter_CompanyID.Name = "grpFooter_CompanyID"
        '
        'TextBox1
        '
        Me.TextBox1.DataField = "CountOfShipments"
        Me.TextBox1.Height = 0.1333333!
        Me.TextBox1.Left = 2.224!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "background-color: White; color: Black; font-size: 8pt; font-style: italic; font-" &
    "weight: bold; text-align: left"
        Me.TextBox1.SummaryGroup = "grpHeader_CompanyID"
        Me.TextBox1.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox1.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.TextBox1.Text = "CountOfShipments"
        Me.TextBox1.Top = 0.079!
        Me.TextBox1.Width = 0.6631944!
        '
        'Label1
        '
        Me.Label1.Height = 0.15!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 1.181!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 8pt; font-style: italic; font-weight: bold; text-align: right"
        Me.Label1.Text = "Total Company:"
        Me.Label1.Top = 0.079!
        Me.Label1.Width = 1.0!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.008!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.01300001!
        Me.Line3.Width = 4.529024!
        Me.Line3.X1 = 0.008!
        Me.Line3.X2 = 4.537024!
        Me.Line3.Y1 = 0.01300001!
        Me.Line3.Y2 = 0.01300001!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.008!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.06200002!
        Me.Line4.Width = 4.529024!
        Me.Line4.X1 = 0.008!
        Me.Line4.X2 = 4.537024!
        Me.Line4.Y1 = 0.06200002!
        Me.Line4.Y2 = 0.06200002!
        '
        'TextBox2
        '
        Me.TextBox2.CanGrow = False
        Me.TextBox2.DataField = "COMPANYID"
        Me.TextBox2.Height = 0.145!
        Me.TextBox2.Left = 4.897!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-a" &
    "lign: left"
        Me.TextBox2.Text = "COMPANYID"
        Me.TextBox2.Top = 0.104!
        Me.TextBox2.Width = 1.767!
        '
        'TextBox9
        '
        Me.TextBox9.DataField = "CountOfCFR"
        Me.TextBox9.Height = 0.1333333!
        Me.TextBox9.Left = 3.241!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text" &
    "-align: right"
        Me.TextBox9.SummaryGroup = "grpHeader_CompanyID"
        Me.TextBox9.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox9.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.TextBox9.Text = "CountOfCFR"
        Me.TextBox9.Top = 0.109!
        Me.TextBox9.Width = 0.397!
        '
        'TextBox10
        '
        Me.TextBox10.DataField = "CountOfIATA"
        Me.TextBox10.Height = 0.1333333!
        Me.TextBox10.Left = 3.666!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text" &
    "-align: right"
        Me.TextBox10.SummaryGroup = "grpHeader_CompanyID"
        Me.TextBox10.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox10.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.TextBox10.Text = "CountOfIATA"
        Me.TextBox10.Top = 0.117!
        Me.TextBox10.Width = 0.397!
        '
        'TextBox11
        '
        Me.TextBox11.DataField = "CountOfOther"
        Me.TextBox11.Height = 0.1333333!
        Me.TextBox11.Left = 4.085002!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text" &
    "-align: right"
        Me.TextBox11.SummaryGroup = "grpHeader_CompanyID"
        Me.TextBox11.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox11.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.TextBox11.Text = "CountOfOther"
        Me.TextBox11.Top = 0.109!
        Me.TextBox11.Width = 0.397!
        '
        'grpHeader_Department
        '
        Me.grpHeader_Department.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDeptName, Me.txtDepartment, Me.TextBox12})
        Me.grpHeader_Department.DataField = "Department"
        Me.grpHeader_Department.Height = 0.1916667!
        Me.grpHeader_Department.Name = "grpHeader_Department"
        '
        'txtDeptName
        '
        Me.txtDeptName.CanGrow = False
        Me.txtDeptName.DataField = "DeptName"
        Me.txtDeptName.Height = 0.145!
        Me.txtDeptName.Left = 1.430278!
        Me.txtDeptName.Name = "txtDeptName"
        Me.txtDeptName.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtDeptName.Text = "DeptName"
        Me.txtDeptName.Top = 0!
        Me.txtDeptName.Width = 3.343055!
        '
        'txtDepartment
        '
        Me.txtDepartment.CanGrow = False
        Me.txtDepartment.DataField = "Department"
        Me.txtDepartment.Height = 0.145!
        Me.txtDepartment.Left = 0.19!
        Me.txtDepartment.Name = "txtDepartment"
        Me.txtDepartment.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-a" &
    "lign: left"
        Me.txtDepartment.Text = "Department"
        Me.txtDepartment.Top = 0!
        Me.txtDepartment.Width = 1.2!
        '
        'grpFooter_Department
        '
        Me.grpFooter_Department.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalCount, Me.lblTotal, Me.TextBox3, Me.TextBox6, Me.TextBox7, Me.TextBox8})
        Me.grpFooter_Department.Height = 0.2916667!
        Me.grpFooter_Department.Name = "grpFooter_Department"
        '
        'txtTotalCount
        '
        Me.txtTotalCount.DataField = "CountOfShipments"
        Me.txtTotalCount.Height = 0.1333333!
        Me.txtTotalCount.Left = 2.169!
        Me.txtTotalCount.Name = "txtTotalCount"
        Me.txtTotalCount.Style = "background-color: White; color: Black; font-size: 8pt; font-style: italic; font-" &
    "weight: bold; text-align: left"
        Me.txtTotalCount.SummaryGroup = "grpHeader_Department"
        Me.txtTotalCount.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtTotalCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtTotalCount.Text = "CountOfShipments"
        Me.txtTotalCount.Top = 0!
        Me.txtTotalCount.Width = 0.6631944!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.15!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 1.126!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "font-size: 8pt; font-style: italic; font-weight: bold; text-align: right"
        Me.lblTotal.Text = "Total Department:"
        Me.lblTotal.Top = 0!
        Me.lblTotal.Width = 1.0!
        '
        'TextBox3
        '
        Me.TextBox3.CanGrow = False
        Me.TextBox3.DataField = "Department"
        Me.TextBox3.Height = 0.145!
        Me.TextBox3.Left = 4.855!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-a" &
    "lign: left"
        Me.TextBox3.Text = "Department"
        Me.TextBox3.Top = 0!
        Me.TextBox3.Width = 1.8!
        '
        'TextBox6
        '
        Me.TextBox6.DataField = "CountOfCFR"
        Me.TextBox6.Height = 0.1333333!
        Me.TextBox6.Left = 3.248!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text" &
    "-align: right"
        Me.TextBox6.SummaryGroup = "grpHeader_Department"
        Me.TextBox6.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox6.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.TextBox6.Text = "CountOfCFR"
        Me.TextBox6.Top = 0!
        Me.TextBox6.Width = 0.397!
        '
        'TextBox7
        '
        Me.TextBox7.DataField = "CountOfIATA"
        Me.TextBox7.Height = 0.1333333!
        Me.TextBox7.Left = 3.673!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text" &
    "-align: right"
        Me.TextBox7.SummaryGroup = "grpHeader_Department"
        Me.TextBox7.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox7.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.TextBox7.Text = "CountOfIATA"
        Me.TextBox7.Top = 0.008000001!
        Me.TextBox7.Width = 0.397!
        '
        'TextBox8
        '
        Me.TextBox8.DataField = "CountOfOther"
        Me.TextBox8.Height = 0.1333333!
        Me.TextBox8.Left = 4.092001!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text" &
    "-align: right"
        Me.TextBox8.SummaryGroup = "grpHeader_Department"
        Me.TextBox8.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox8.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.TextBox8.Text = "CountOfOther"
        Me.TextBox8.Top = 0!
        Me.TextBox8.Width = 0.397!
        '
        'TextBox12
        '
        Me.TextBox12.CanGrow = False
        Me.TextBox12.DataField = "COMPANYID"
        Me.TextBox12.Height = 0.145!
        Me.TextBox12.Left = 4.922!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-a" &
    "lign: left; ddo-font-vertical: none"
        Me.TextBox12.Text = "COMPANYID"
        Me.TextBox12.Top = 0.023!
        Me.TextBox12.Visible = False
        Me.TextBox12.Width = 0.725!
        '
        'MonthlyBilling
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.1368055!
        Me.PageSettings.Margins.Left = 0.1284722!
        Me.PageSettings.Margins.Right = 0.1368055!
        Me.PageSettings.Margins.Top = 0.1284722!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.234722!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.grpHeader_CompanyID)
        Me.Sections.Add(Me.grpHeader_Department)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.grpFooter_Department)
        Me.Sections.Add(Me.grpFooter_CompanyID)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size" &
            ": 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Head" &
            "ing2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtMonthYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountOfShipments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearShipDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMonthShipDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountOfCFR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Text1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents grpHeader_CompanyID As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Field2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Field1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents grpFooter_CompanyID As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtMonthYear As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCountOfShipments As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtYearShipDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtMonthShipDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents grpHeader_Department As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents grpFooter_Department As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtDeptName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDepartment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotalCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCountOfCFR As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
