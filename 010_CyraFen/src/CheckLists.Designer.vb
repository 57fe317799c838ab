<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CheckLists
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CheckLists))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lneDotted = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.chkNA = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.chkNo = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.chkYes = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txtListOrder = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtYes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNA = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSubOrder = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPageBreakAfter = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCheckLists_RowID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHeaderLine1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHeaderLine2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHeader4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblShippersDeclForDangGoods = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtWayBill = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtOrigin = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOrigin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDestination = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDestination = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblEmployee = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label139 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label140 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPlace = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSignature = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label145 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAirportDep = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComments = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.imgFacsig = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblSection = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtListOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageBreakAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCheckLists_RowID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeaderLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeaderLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShippersDeclForDangGoods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWayBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrigin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrigin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDestination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDestination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label139, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label140, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPlace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label145, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAirportDep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFacsig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1})
        Me.PageHeader1.Height = 0.1875!
        Me.PageHeader1.Name = "PageHeader1"
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = ""
        Me.Label1.Left = 6.375!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "YES  NO  N/A"
        Me.Label1.Top = 0!
        Me.Label1.Width = 1.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.lneDotted, Me.chkNA, Me.chkNo, Me.chkYes, Me.txtListOrder, Me.txtYes, Me.txtNo, Me.txtNA, Me.txtSubOrder, Me.txtPageBreakAfter, Me.txtCheckLists_RowID})
        Me.Detail1.Height = 0.1874999!
        Me.Detail1.Name = "Detail1"
        Me.txtDescription.DataField = "Description"
        Me.txtDescription.Height = 0.169!
        Me.txtDescription.Left = 0.377!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-size: 8pt"
        Me.txtDescription.Text = "Two copies in English and in the IATA format including the air certification statement [10.8.1.2; 10.8.1.4, 8.1.1 and 10.8.3.12.2]"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 5.968!
        Me.lneDotted.Height = 0!
        Me.lneDotted.Left = 1.047!
        Me.lneDotted.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dot
        Me.lneDotted.LineWeight = 1.0!
        Me.lneDotted.Name = "lneDotted"
        Me.lneDotted.Top = 0.115!
        Me.lneDotted.Width = 5.270503!
        Me.lneDotted.X1 = 1.047!
        Me.lneDotted.X2 = 6.317503!
        Me.lneDotted.Y1 = 0.115!
        Me.lneDotted.Y2 = 0.115!
        Me.chkNA.Height = 0.125!
        Me.chkNA.Left = 7.067!
        Me.chkNA.Name = "chkNA"
        Me.chkNA.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.chkNA.Top = 0!
        Me.chkNA.Width = 0.125!
        Me.chkNo.Height = 0.125!
        Me.chkNo.Left = 6.754499!
        Me.chkNo.Name = "chkNo"
        Me.chkNo.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.chkNo.Top = 0!
        Me.chkNo.Width = 0.125!
        Me.chkYes.Height = 0.125!
        Me.chkYes.Left = 6.441999!
        Me.chkYes.Name = "chkYes"
        Me.chkYes.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.chkYes.Top = 0!
        Me.chkYes.Width = 0.125!
        Me.txtListOrder.DataField = "ListOrder"
        Me.txtListOrder.Height = 0.167!
        Me.txtListOrder.HyperLink = ""
        Me.txtListOrder.Left = 0.06!
        Me.txtListOrder.Name = "txtListOrder"
        Me.txtListOrder.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.txtListOrder.Text = "1."
        Me.txtListOrder.Top = 0!
        Me.txtListOrder.Width = 0.309!
        Me.txtYes.DataField = "chkYes"
        Me.txtYes.Height = 0.169!
        Me.txtYes.Left = 7.26!
        Me.txtYes.Name = "txtYes"
        Me.txtYes.Style = "font-size: 8pt"
        Me.txtYes.Text = "TextBox1"
        Me.txtYes.Top = 0!
        Me.txtYes.Visible = False
        Me.txtYes.Width = 0.1870003!
        Me.txtNo.DataField = "chkNo"
        Me.txtNo.Height = 0.169!
        Me.txtNo.Left = 7.26!
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Style = "font-size: 8pt"
        Me.txtNo.Text = "TextBox1"
        Me.txtNo.Top = 0!
        Me.txtNo.Visible = False
        Me.txtNo.Width = 0.1870003!
        Me.txtNA.DataField = "chkNA"
        Me.txtNA.Height = 0.169!
        Me.txtNA.Left = 7.333!
        Me.txtNA.Name = "txtNA"
        Me.txtNA.Style = "font-size: 8pt"
        Me.txtNA.Text = "TextBox1"
        Me.txtNA.Top = 0!
        Me.txtNA.Visible = False
        Me.txtNA.Width = 0.1870003!
        Me.txtSubOrder.DataField = "SubOrder"
        Me.txtSubOrder.Height = 0.169!
        Me.txtSubOrder.Left = 7.458!
        Me.txtSubOrder.Name = "txtSubOrder"
        Me.txtSubOrder.Style = "font-size: 8pt"
        Me.txtSubOrder.Text = "TextBox1"
        Me.txtSubOrder.Top = 0!
        Me.txtSubOrder.Visible = False
        Me.txtSubOrder.Width = 0.1870003!
        Me.txtPageBreakAfter.DataField = "PageBreakAfter"
        Me.txtPageBreakAfter.Height = 0.169!
        Me.txtPageBreakAfter.Left = 7.323!
        Me.txtPageBreakAfter.Name = "txtPageBreakAfter"
        Me.txtPageBreakAfter.Style = "font-size: 8pt"
        Me.txtPageBreakAfter.Text = "TextBox1"
        Me.txtPageBreakAfter.Top = 0!
        Me.txtPageBreakAfter.Visible = False
        Me.txtPageBreakAfter.Width = 0.1870003!
        Me.txtCheckLists_RowID.DataField = "RowID"
        Me.txtCheckLists_RowID.Height = 0.169!
        Me.txtCheckLists_RowID.Left = 7.625!
        Me.txtCheckLists_RowID.Name = "txtCheckLists_RowID"
        Me.txtCheckLists_RowID.Style = "font-size: 8pt"
        Me.txtCheckLists_RowID.Text = "TextBox1"
        Me.txtCheckLists_RowID.Top = 0!
        Me.txtCheckLists_RowID.Visible = False
        Me.txtCheckLists_RowID.Width = 0.1870003!
        Me.PageFooter1.Height = 0!
        Me.PageFooter1.Name = "PageFooter1"
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblYear, Me.lblHeader, Me.lblHeaderLine1, Me.lblHeaderLine2, Me.lblHeader4, Me.lblShippersDeclForDangGoods, Me.txtWayBill, Me.Text3, Me.txtOrigin, Me.lblOrigin, Me.txtDestination, Me.lblDestination, Me.Shape1})
        Me.ReportHeader1.Height = 1.458!
        Me.ReportHeader1.Name = "ReportHeader1"
        Me.lblYear.Height = 0.1875!
        Me.lblYear.HyperLink = ""
        Me.lblYear.Left = 3.683!
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Style = "font-size: 12pt; font-weight: bold; ddo-char-set: 1"
        Me.lblYear.Text = "2021"
        Me.lblYear.Top = 0!
        Me.lblYear.Width = 0.4375!
        Me.lblHeader.Height = 0.2!
        Me.lblHeader.HyperLink = ""
        Me.lblHeader.Left = 0.131!
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.lblHeader.Text = "DANGEROUS GOODS CHECKLIST FOR A RADIOACTIVE SHIPMENT"
        Me.lblHeader.Top = 0.1875!
        Me.lblHeader.Width = 7.302001!
        Me.lblHeaderLine1.Height = 0.368!
        Me.lblHeaderLine1.HyperLink = ""
        Me.lblHeaderLine1.Left = 0.1205001!
        Me.lblHeaderLine1.Name = "lblHeaderLine1"
        Me.lblHeaderLine1.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.lblHeaderLine1.Text = "The recommended checklist appearing on the following pages is intended to verify shipments at origin."
        Me.lblHeaderLine1.Top = 0.375!
        Me.lblHeaderLine1.Width = 7.3125!
        Me.lblHeaderLine2.Height = 0.1875!
        Me.lblHeaderLine2.HyperLink = ""
        Me.lblHeaderLine2.Left = 0.1205001!
        Me.lblHeaderLine2.Name = "lblHeaderLine2"
        Me.lblHeaderLine2.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.lblHeaderLine2.Text = "Never accept or refuse a shipment before all items have been checked."
        Me.lblHeaderLine2.Top = 0.5625!
        Me.lblHeaderLine2.Width = 7.3125!
        Me.lblHeader4.Height = 0.1875!
        Me.lblHeader4.HyperLink = ""
        Me.lblHeader4.Left = 0.1205001!
        Me.lblHeader4.Name = "lblHeader4"
        Me.lblHeader4.Style = "font-weight: bold"
        Me.lblHeader4.Text = "Is the following information correct for each entry?"
        Me.lblHeader4.Top = 0.75!
        Me.lblHeader4.Width = 6.5625!
        Me.lblShippersDeclForDangGoods.Height = 0.1875!
        Me.lblShippersDeclForDangGoods.HyperLink = ""
        Me.lblShippersDeclForDangGoods.Left = 0.1205001!
        Me.lblShippersDeclForDangGoods.Name = "lblShippersDeclForDangGoods"
        Me.lblShippersDeclForDangGoods.Style = "font-weight: bold"
        Me.lblShippersDeclForDangGoods.Text = "SHIPPERS DECLARATION FOR DANGEROUS GOODS (DGD)"
        Me.lblShippersDeclForDangGoods.Top = 0.9375!
        Me.lblShippersDeclForDangGoods.Width = 6.5625!
        Me.txtWayBill.CanGrow = False
        Me.txtWayBill.DataField = "WayBill"
        Me.txtWayBill.Height = 0.147!
        Me.txtWayBill.Left = 1.033!
        Me.txtWayBill.Name = "txtWayBill"
        Me.txtWayBill.Style = "font-size: 8pt; font-weight: bold; text-align: left"
        Me.txtWayBill.Text = "WayBill"
        Me.txtWayBill.Top = 1.213!
        Me.txtWayBill.Width = 1.73!
        Me.Text3.Height = 0.147!
        Me.Text3.HyperLink = ""
        Me.Text3.Left = 0.1999997!
        Me.Text3.Name = "Text3"
        Me.Text3.Style = "font-size: 8pt; text-align: left"
        Me.Text3.Text = "Air Waybill No."
        Me.Text3.Top = 1.213!
        Me.Text3.Width = 0.8055556!
        Me.txtOrigin.CanGrow = False
        Me.txtOrigin.Height = 0.147!
        Me.txtOrigin.Left = 3.323999!
        Me.txtOrigin.Name = "txtOrigin"
        Me.txtOrigin.Style = "font-size: 8pt; font-weight: bold; text-align: left"
        Me.txtOrigin.Text = "Origin"
        Me.txtOrigin.Top = 1.189!
        Me.txtOrigin.Width = 1.514!
        Me.lblOrigin.Height = 0.147!
        Me.lblOrigin.HyperLink = ""
        Me.lblOrigin.Left = 2.794999!
        Me.lblOrigin.Name = "lblOrigin"
        Me.lblOrigin.Style = "font-size: 8pt; text-align: right"
        Me.lblOrigin.Text = "Origin"
        Me.lblOrigin.Top = 1.189!
        Me.lblOrigin.Width = 0.4490001!
        Me.txtDestination.CanGrow = False
        Me.txtDestination.Height = 0.147!
        Me.txtDestination.Left = 5.652999!
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Style = "font-size: 8pt; font-weight: bold; text-align: left"
        Me.txtDestination.Text = "Destination"
        Me.txtDestination.Top = 1.189!
        Me.txtDestination.Width = 1.514!
        Me.lblDestination.Height = 0.147!
        Me.lblDestination.HyperLink = ""
        Me.lblDestination.Left = 4.899999!
        Me.lblDestination.Name = "lblDestination"
        Me.lblDestination.Style = "font-size: 8pt; text-align: right"
        Me.lblDestination.Text = "Destination"
        Me.lblDestination.Top = 1.189!
        Me.lblDestination.Width = 0.6969998!
        Me.Shape1.Height = 0.25!
        Me.Shape1.Left = 0.155!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(10.0!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Top = 1.147!
        Me.Shape1.Width = 7.22!
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblEmployee, Me.lblDateValue, Me.Label139, Me.Label140, Me.lblPlace, Me.lblDate, Me.lblSignature, Me.Line33, Me.Label145, Me.lblAirportDep, Me.txtComments, Me.Line1, Me.Line2, Me.Line3, Me.imgFacsig})
        Me.ReportFooter1.Height = 2.145833!
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.lblEmployee.Height = 0.1875!
        Me.lblEmployee.HyperLink = ""
        Me.lblEmployee.Left = 0.8125!
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.lblEmployee.Text = ""
        Me.lblEmployee.Top = 0.8599999!
        Me.lblEmployee.Width = 2.0585!
        Me.lblDateValue.Height = 0.1875!
        Me.lblDateValue.HyperLink = ""
        Me.lblDateValue.Left = 0.8150001!
        Me.lblDateValue.Name = "lblDateValue"
        Me.lblDateValue.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.lblDateValue.Text = ""
        Me.lblDateValue.Top = 1.422!
        Me.lblDateValue.Width = 1.775!
        Me.Label139.Height = 0.1875!
        Me.Label139.HyperLink = ""
        Me.Label139.Left = 0!
        Me.Label139.Name = "Label139"
        Me.Label139.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.Label139.Text = "Comments:"
        Me.Label139.Top = 0.11!
        Me.Label139.Width = 0.6875!
        Me.Label140.Height = 0.1875!
        Me.Label140.HyperLink = ""
        Me.Label140.Left = 0!
        Me.Label140.Name = "Label140"
        Me.Label140.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.Label140.Text = "Checked by:"
        Me.Label140.Top = 0.8599999!
        Me.Label140.Width = 0.8125!
        Me.lblPlace.Height = 0.1875!
        Me.lblPlace.HyperLink = ""
        Me.lblPlace.Left = 0!
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.lblPlace.Text = "Place:"
        Me.lblPlace.Top = 1.11!
        Me.lblPlace.Width = 0.8125!
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = ""
        Me.lblDate.Left = 0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.lblDate.Text = "Date/Time:"
        Me.lblDate.Top = 1.4225!
        Me.lblDate.Width = 0.8050001!
        Me.lblSignature.Height = 0.1875!
        Me.lblSignature.HyperLink = ""
        Me.lblSignature.Left = 2.875!
        Me.lblSignature.Name = "lblSignature"
        Me.lblSignature.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.lblSignature.Text = "Signature:"
        Me.lblSignature.Top = 1.423!
        Me.lblSignature.Width = 0.8125!
        Me.Line33.Height = 0!
        Me.Line33.Left = 3.5!
        Me.Line33.LineWeight = 1.0!
        Me.Line33.Name = "Line33"
        Me.Line33.Top = 1.604!
        Me.Line33.Width = 3.625!
        Me.Line33.X1 = 3.5!
        Me.Line33.X2 = 7.125!
        Me.Line33.Y1 = 1.604!
        Me.Line33.Y2 = 1.604!
        Me.Label145.Height = 0.3125!
        Me.Label145.HyperLink = ""
        Me.Label145.Left = 0!
        Me.Label145.Name = "Label145"
        Me.Label145.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.Label145.Text = "*IF ANY BOX IS CHECKED ""NO"", DO NOT ACCEPT THE SHIPMENT AND GIVE A DUPLICATE COPY OF THIS COMPLETED FORM TO THE SHIPPER."
        Me.Label145.Top = 1.735!
        Me.Label145.Width = 7.125!
        Me.lblAirportDep.Height = 0.1875!
        Me.lblAirportDep.HyperLink = ""
        Me.lblAirportDep.Left = 0.8125!
        Me.lblAirportDep.Name = "lblAirportDep"
        Me.lblAirportDep.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.lblAirportDep.Text = ""
        Me.lblAirportDep.Top = 1.11!
        Me.lblAirportDep.Width = 1.8545!
        Me.txtComments.CanGrow = False
        Me.txtComments.Height = 0.687!
        Me.txtComments.Left = 0.7920001!
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Style = "font-size: 8pt"
        Me.txtComments.Text = Nothing
        Me.txtComments.Top = 0.115!
        Me.txtComments.Width = 6.3125!
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.812!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.042!
        Me.Line1.Width = 2.188!
        Me.Line1.X1 = 0.812!
        Me.Line1.X2 = 3.0!
        Me.Line1.Y1 = 1.042!
        Me.Line1.Y2 = 1.042!
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.8330001!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.302!
        Me.Line2.Width = 1.615!
        Me.Line2.X1 = 0.8330001!
        Me.Line2.X2 = 2.448!
        Me.Line2.Y1 = 1.302!
        Me.Line2.Y2 = 1.302!
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.833!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.604!
        Me.Line3.Width = 1.614998!
        Me.Line3.X1 = 0.833!
        Me.Line3.X2 = 2.447998!
        Me.Line3.Y1 = 1.604!
        Me.Line3.Y2 = 1.604!
        Me.imgFacsig.Height = 0.5!
        Me.imgFacsig.HyperLink = Nothing
        Me.imgFacsig.ImageData = Nothing
        Me.imgFacsig.Left = 3.505!
        Me.imgFacsig.LineColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.imgFacsig.Name = "imgFacsig"
        Me.imgFacsig.Top = 1.081!
        Me.imgFacsig.Width = 3.0!
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSection})
        Me.GroupHeader1.DataField = "Section1"
        Me.GroupHeader1.Height = 0.1875!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.lblSection.DataField = "Section1"
        Me.lblSection.Height = 0.167!
        Me.lblSection.HyperLink = ""
        Me.lblSection.Left = 0.03!
        Me.lblSection.Name = "lblSection"
        Me.lblSection.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.lblSection.Text = "Identification"
        Me.lblSection.Top = 0!
        Me.lblSection.Width = 1.875!
        Me.GroupFooter1.Height = 0!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.2!
        Me.PageSettings.Margins.Left = 0.2!
        Me.PageSettings.Margins.Right = 0.2!
        Me.PageSettings.Margins.Top = 0.2!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.025!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtListOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageBreakAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCheckLists_RowID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeaderLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeaderLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShippersDeclForDangGoods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWayBill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrigin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrigin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label139, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label140, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPlace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label145, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAirportDep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFacsig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents lblYear As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblHeaderLine1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblHeaderLine2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblHeader4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblShippersDeclForDangGoods As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lneDotted As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents chkNA As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents chkNo As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents chkYes As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txtListOrder As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents lblSection As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label139 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label140 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblEmployee As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPlace As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSignature As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label145 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAirportDep As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDateValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYes As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNA As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubOrder As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPageBreakAfter As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtComments As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCheckLists_RowID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents imgFacsig As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtWayBill As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Text3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtOrigin As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblOrigin As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtDestination As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblDestination As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
End Class
