Imports CommonDBFunctionsSQL.DBTypes
Imports CommonDBFunctionsSQL
Imports System.Drawing.Printing
Imports System.Text
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class LaserGroundBillPF
	Inherits GrapeCity.ActiveReports.SectionReport

#Region "Form Variables, Subroutines, and Functions"
  ''' <summary>
  ''' Lays out an A4 portrait bill of lading whose detail rows nest under OverPackID and PackageID
  ''' groups. Line15 rules off the report-footer weight totals.
  ''' </summary>
  Private WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
  ''' <summary>
  ''' Line5 is a full-width rule anchored to the bottom of the page footer.
  ''' </summary>
  Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
#End Region

  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LaserGroundBillPF))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.txtPackageQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtBoxType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtHM = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtQtyAndUnits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtChemicalRate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtChemicalCharges = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtPackageWeightlbs = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Line13Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line17Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line18Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line19Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line20Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line21Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line27Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line23Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.txtNumOverPacks = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtWeightType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtShipmentCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtUNNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtAddBasic = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtShipMarine = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtClassDOT = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtFlashPoint = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtShippingName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtModeNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtLTDQTY = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtShowSpecBox = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtRegType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtUSEIDLABELLTDQTY = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtChemicalID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
    Me.Text7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Field3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Text4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtOrderNum = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtReferenceNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Text10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Text11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Field16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Text20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Field29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtNewCompanyName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtNewCompanyAdd1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtNewCompanyCityStateZip = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtTOCityStateZip = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.txtUserField = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtModeID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
    Me.imgFacsig = New GrapeCity.ActiveReports.SectionReportModel.Picture()
    Me.txtFullName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Box2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.txtPrepaid = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Box7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Box6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Box5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Box4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Box1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Box3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Text30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text46 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text51 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text53 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text54 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text55 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text56 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text57 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text58 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text59 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text60 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Field24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Text61 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Field26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtTenderedYes = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtTenderedNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Field31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field32 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtCOD = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtCODAmt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtCollect = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtCODFee = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtTotalCharges = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtFREIGHTCOLLECT = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Field36 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field37 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field38 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field39 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Line14Section6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line27Section6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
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
    Me.Line38 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line41 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line39 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line42 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line40 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line43 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line44 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line45 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.txtEmployeeID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.grpHeaderOverPackID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
    Me.Line13Section11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line17Section11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line18Section11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line19Section11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line20Section11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line21Section11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line14Section11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line27Section11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line23Section11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.grpFooterOverPackID = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
    Me.txtNumOverPacks2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Line13Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line17Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line18Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line19Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line20Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line21Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line27Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line23Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line47 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.grpHeaderPackageID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
    Me.Line13Section8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line17Section8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line18Section8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line19Section8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line20Section8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line21Section8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line14Section8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line27Section8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line23Section8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.grpFooterPackageID = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
    Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.txtOverPackID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtNumOverPacksPackageID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtPackageQtyPackageID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtWeightPackageID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtWeightTypePackageID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Field23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtPackageWeightlbs2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Line13Section9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line17Section9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line18Section9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line19Section9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line20Section9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line21Section9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line27Section9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line23Section9Section7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.txtShipmentCount2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.grpHeaderOverpackType = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
    Me.txtShipmentCount3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.grpFooterOverPackType = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
    Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
    Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
    Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtTotalWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblPalletWeight = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtPalletWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtGrossWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblGrossWeight = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    CType(Me.txtPackageQty, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtBoxType, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtHM, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtQtyAndUnits, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtChemicalRate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtChemicalCharges, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPackageWeightlbs, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNumOverPacks, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtWeight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtWeightType, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtQty, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtShipmentCount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAddBasic, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtShipMarine, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtClassDOT, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtFlashPoint, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtModeNum, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtLTDQTY, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtShowSpecBox, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtRegType, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUSEIDLABELLTDQTY, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtOrderNum, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtReferenceNum, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text14, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text15, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text16, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text17, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text18, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field16, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text20, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text24, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text22, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text23, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text28, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text25, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text29, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text27, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field29, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNewCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNewCompanyAdd1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNewCompanyCityStateZip, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTOCityStateZip, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUserField, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtModeID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imgFacsig, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPrepaid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text34, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text31, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text30, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text35, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text32, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text38, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text40, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text41, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text37, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text42, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text44, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text45, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text46, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text47, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text39, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text48, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text49, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text51, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text53, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text54, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text55, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text56, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text43, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text57, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text58, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text59, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text60, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field24, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text61, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field26, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field28, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTenderedYes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTenderedNo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field31, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field32, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCOD, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCODAmt, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCollect, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCODFee, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTotalCharges, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtFREIGHTCOLLECT, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field36, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field37, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field38, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field39, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtEmployeeID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNumOverPacks2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtOverPackID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNumOverPacksPackageID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPackageQtyPackageID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtWeightPackageID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtWeightTypePackageID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Field23, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPackageWeightlbs2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtShipmentCount2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtShipmentCount3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTotalWeight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPalletWeight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPalletWeight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtGrossWeight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblGrossWeight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtPackageQty, Me.txtBoxType, Me.txtHM, Me.txtQtyAndUnits, Me.txtChemicalRate, Me.txtChemicalCharges, Me.txtPackageWeightlbs, Me.Line13Section5, Me.Line17Section5, Me.Line18Section5, Me.Line19Section5, Me.Line20Section5, Me.Line21Section5, Me.Line27Section5, Me.Line23Section5, Me.txtNumOverPacks, Me.txtWeight, Me.txtWeightType, Me.txtQty, Me.txtShipmentCount, Me.txtUNNum, Me.txtAddBasic, Me.txtShipMarine, Me.txtClassDOT, Me.txtFlashPoint, Me.txtShippingName, Me.txtModeNum, Me.txtLTDQTY, Me.txtShowSpecBox, Me.txtRegType, Me.txtUSEIDLABELLTDQTY, Me.txtChemicalID})
    Me.Detail.Height = 0.2343333!
    Me.Detail.KeepTogether = True
    Me.Detail.Name = "Detail"
    '
    'txtPackageQty
    '
    Me.txtPackageQty.CanGrow = False
    Me.txtPackageQty.DataField = "PackageQTY"
    Me.txtPackageQty.Height = 0.1415834!
    Me.txtPackageQty.Left = 0.1208333!
    Me.txtPackageQty.Name = "txtPackageQty"
    Me.txtPackageQty.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtPackageQty.Text = "PackageQTY"
    Me.txtPackageQty.Top = 0.06041666!
    Me.txtPackageQty.Width = 0.2416667!
    '
    'txtBoxType
    '
    Me.txtBoxType.DataField = "BoxType"
    Me.txtBoxType.Height = 0.1415834!
    Me.txtBoxType.Left = 0.4430556!
    Me.txtBoxType.Name = "txtBoxType"
    Me.txtBoxType.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtBoxType.Text = "BoxType"
    Me.txtBoxType.Top = 0.06041666!
    Me.txtBoxType.Width = 2.054167!
    '
    'txtHM
    '
    Me.txtHM.Height = 0.1416667!
    Me.txtHM.HyperLink = Nothing
    Me.txtHM.Left = 2.547!
    Me.txtHM.Name = "txtHM"
    Me.txtHM.Style = "color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.txtHM.Text = "X"
    Me.txtHM.Top = 0.04!
    Me.txtHM.Width = 0.1208333!
    '
    'txtQtyAndUnits
    '
    Me.txtQtyAndUnits.DataField = "QtyAndUnits"
    Me.txtQtyAndUnits.Height = 0.1617222!
    Me.txtQtyAndUnits.Left = 5.8!
    Me.txtQtyAndUnits.Name = "txtQtyAndUnits"
    Me.txtQtyAndUnits.Style = "background-color: White; color: Black; font-size: 8pt; text-align: center"
    Me.txtQtyAndUnits.Text = "QtyAndUnits"
    Me.txtQtyAndUnits.Top = 0.04027778!
    Me.txtQtyAndUnits.Width = 0.5034722!
    '
    'txtChemicalRate
    '
    Me.txtChemicalRate.DataField = "ChemicalRate"
    Me.txtChemicalRate.Height = 0.1339444!
    Me.txtChemicalRate.Left = 6.786806!
    Me.txtChemicalRate.Name = "txtChemicalRate"
    Me.txtChemicalRate.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
    Me.txtChemicalRate.Text = "ChemicalRate"
    Me.txtChemicalRate.Top = 0.04027778!
    Me.txtChemicalRate.Width = 0.3826389!
    '
    'txtChemicalCharges
    '
    Me.txtChemicalCharges.DataField = "ChemicalCharges"
    Me.txtChemicalCharges.Height = 0.1339444!
    Me.txtChemicalCharges.Left = 7.209722!
    Me.txtChemicalCharges.Name = "txtChemicalCharges"
    Me.txtChemicalCharges.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
    Me.txtChemicalCharges.Text = "ChemicalCharges"
    Me.txtChemicalCharges.Top = 0.04027778!
    Me.txtChemicalCharges.Width = 0.4229167!
    '
    'txtPackageWeightlbs
    '
    Me.txtPackageWeightlbs.Height = 0.1457222!
    Me.txtPackageWeightlbs.Left = 6.323611!
    Me.txtPackageWeightlbs.Name = "txtPackageWeightlbs"
    Me.txtPackageWeightlbs.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtPackageWeightlbs.Text = "PackageWeightlbs"
    Me.txtPackageWeightlbs.Top = 0.04027778!
    Me.txtPackageWeightlbs.Width = 0.4430556!
    '
    'Line13Section5
    '
    Me.Line13Section5.AnchorBottom = True
    Me.Line13Section5.Height = 0.1951389!
    Me.Line13Section5.Left = 2.497222!
    Me.Line13Section5.LineWeight = 1.0!
    Me.Line13Section5.Name = "Line13Section5"
    Me.Line13Section5.Top = 0!
    Me.Line13Section5.Width = 0!
    Me.Line13Section5.X1 = 2.497222!
    Me.Line13Section5.X2 = 2.497222!
    Me.Line13Section5.Y1 = 0!
    Me.Line13Section5.Y2 = 0.1951389!
    '
    'Line17Section5
    '
    Me.Line17Section5.AnchorBottom = True
    Me.Line17Section5.Height = 0.1951389!
    Me.Line17Section5.Left = 2.694444!
    Me.Line17Section5.LineWeight = 1.0!
    Me.Line17Section5.Name = "Line17Section5"
    Me.Line17Section5.Top = 0!
    Me.Line17Section5.Width = 0!
    Me.Line17Section5.X1 = 2.694444!
    Me.Line17Section5.X2 = 2.694444!
    Me.Line17Section5.Y1 = 0!
    Me.Line17Section5.Y2 = 0.1951389!
    '
    'Line18Section5
    '
    Me.Line18Section5.AnchorBottom = True
    Me.Line18Section5.Height = 0.1951389!
    Me.Line18Section5.Left = 5.759722!
    Me.Line18Section5.LineWeight = 1.0!
    Me.Line18Section5.Name = "Line18Section5"
    Me.Line18Section5.Top = 0!
    Me.Line18Section5.Width = 0!
    Me.Line18Section5.X1 = 5.759722!
    Me.Line18Section5.X2 = 5.759722!
    Me.Line18Section5.Y1 = 0!
    Me.Line18Section5.Y2 = 0.1951389!
    '
    'Line19Section5
    '
    Me.Line19Section5.AnchorBottom = True
    Me.Line19Section5.Height = 0.1951389!
    Me.Line19Section5.Left = 6.283333!
    Me.Line19Section5.LineWeight = 1.0!
    Me.Line19Section5.Name = "Line19Section5"
    Me.Line19Section5.Top = 0!
    Me.Line19Section5.Width = 0!
    Me.Line19Section5.X1 = 6.283333!
    Me.Line19Section5.X2 = 6.283333!
    Me.Line19Section5.Y1 = 0!
    Me.Line19Section5.Y2 = 0.1951389!
    '
    'Line20Section5
    '
    Me.Line20Section5.AnchorBottom = True
    Me.Line20Section5.Height = 0.1951389!
    Me.Line20Section5.Left = 6.766667!
    Me.Line20Section5.LineWeight = 1.0!
    Me.Line20Section5.Name = "Line20Section5"
    Me.Line20Section5.Top = 0!
    Me.Line20Section5.Width = 0!
    Me.Line20Section5.X1 = 6.766667!
    Me.Line20Section5.X2 = 6.766667!
    Me.Line20Section5.Y1 = 0!
    Me.Line20Section5.Y2 = 0.1951389!
    '
    'Line21Section5
    '
    Me.Line21Section5.AnchorBottom = True
    Me.Line21Section5.Height = 0.1951389!
    Me.Line21Section5.Left = 7.189583!
    Me.Line21Section5.LineWeight = 1.0!
    Me.Line21Section5.Name = "Line21Section5"
    Me.Line21Section5.Top = 0!
    Me.Line21Section5.Width = 0!
    Me.Line21Section5.X1 = 7.189583!
    Me.Line21Section5.X2 = 7.189583!
    Me.Line21Section5.Y1 = 0!
    Me.Line21Section5.Y2 = 0.1951389!
    '
    'Line27Section5
    '
    Me.Line27Section5.AnchorBottom = True
    Me.Line27Section5.Height = 0.1951389!
    Me.Line27Section5.Left = 7.652778!
    Me.Line27Section5.LineWeight = 1.0!
    Me.Line27Section5.Name = "Line27Section5"
    Me.Line27Section5.Top = 0!
    Me.Line27Section5.Width = 0!
    Me.Line27Section5.X1 = 7.652778!
    Me.Line27Section5.X2 = 7.652778!
    Me.Line27Section5.Y1 = 0!
    Me.Line27Section5.Y2 = 0.1951389!
    '
    'Line23Section5
    '
    Me.Line23Section5.AnchorBottom = True
    Me.Line23Section5.Height = 0.1951389!
    Me.Line23Section5.Left = 0.4027778!
    Me.Line23Section5.LineWeight = 1.0!
    Me.Line23Section5.Name = "Line23Section5"
    Me.Line23Section5.Top = 0!
    Me.Line23Section5.Width = 0!
    Me.Line23Section5.X1 = 0.4027778!
    Me.Line23Section5.X2 = 0.4027778!
    Me.Line23Section5.Y1 = 0!
    Me.Line23Section5.Y2 = 0.1951389!
    '
    'txtNumOverPacks
    '
    Me.txtNumOverPacks.DataField = "NumOverPacks"
    Me.txtNumOverPacks.Height = 0.172!
    Me.txtNumOverPacks.Left = 1.625!
    Me.txtNumOverPacks.Name = "txtNumOverPacks"
    Me.txtNumOverPacks.Text = "NumOverPacks"
    Me.txtNumOverPacks.Top = 0.395!
    Me.txtNumOverPacks.Visible = False
    Me.txtNumOverPacks.Width = 1.033!
    '
    'txtWeight
    '
    Me.txtWeight.DataField = "Weight"
    Me.txtWeight.Height = 0.172!
    Me.txtWeight.Left = 1.646!
    Me.txtWeight.Name = "txtWeight"
    Me.txtWeight.Text = "Weight"
    Me.txtWeight.Top = 0.395!
    Me.txtWeight.Visible = False
    Me.txtWeight.Width = 1.033!
    '
    'txtWeightType
    '
    Me.txtWeightType.DataField = "WeightType"
    Me.txtWeightType.Height = 0.172!
    Me.txtWeightType.Left = 1.646!
    Me.txtWeightType.Name = "txtWeightType"
    Me.txtWeightType.Text = "WeightType"
    Me.txtWeightType.Top = 0.416!
    Me.txtWeightType.Visible = False
    Me.txtWeightType.Width = 1.033!
    '
    'txtQty
    '
    Me.txtQty.DataField = "Qty"
    Me.txtQty.Height = 0.172!
    Me.txtQty.Left = 0.125!
    Me.txtQty.Name = "txtQty"
    Me.txtQty.Text = "Qty"
    Me.txtQty.Top = 0.437!
    Me.txtQty.Visible = False
    Me.txtQty.Width = 1.033!
    '
    'txtShipmentCount
    '
    Me.txtShipmentCount.DataField = "ShipmentCount"
    Me.txtShipmentCount.Height = 0.172!
    Me.txtShipmentCount.Left = 1.687!
    Me.txtShipmentCount.Name = "txtShipmentCount"
    Me.txtShipmentCount.Text = "ShipmentCount"
    Me.txtShipmentCount.Top = 0.416!
    Me.txtShipmentCount.Visible = False
    Me.txtShipmentCount.Width = 1.033!
    '
    'txtUNNum
    '
    Me.txtUNNum.DataField = "UNNum"
    Me.txtUNNum.Height = 0.172!
    Me.txtUNNum.Left = 1.541!
    Me.txtUNNum.Name = "txtUNNum"
    Me.txtUNNum.Text = "UNNum"
    Me.txtUNNum.Top = 0.458!
    Me.txtUNNum.Visible = False
    Me.txtUNNum.Width = 1.033!
    '
    'txtAddBasic
    '
    Me.txtAddBasic.DataField = "AddBasic"
    Me.txtAddBasic.Height = 0.172!
    Me.txtAddBasic.Left = 1.833!
    Me.txtAddBasic.Name = "txtAddBasic"
    Me.txtAddBasic.Text = "AddBasic"
    Me.txtAddBasic.Top = 0.458!
    Me.txtAddBasic.Visible = False
    Me.txtAddBasic.Width = 1.033!
    '
    'txtShipMarine
    '
    Me.txtShipMarine.DataField = "ShipMarine"
    Me.txtShipMarine.Height = 0.172!
    Me.txtShipMarine.Left = 1.708!
    Me.txtShipMarine.Name = "txtShipMarine"
    Me.txtShipMarine.Text = "ShipMarine"
    Me.txtShipMarine.Top = 0.437!
    Me.txtShipMarine.Visible = False
    Me.txtShipMarine.Width = 1.033!
    '
    'txtClassDOT
    '
    Me.txtClassDOT.DataField = "ClassDOT"
    Me.txtClassDOT.Height = 0.172!
    Me.txtClassDOT.Left = 1.604!
    Me.txtClassDOT.Name = "txtClassDOT"
    Me.txtClassDOT.Text = "ClassDOT"
    Me.txtClassDOT.Top = 0.458!
    Me.txtClassDOT.Visible = False
    Me.txtClassDOT.Width = 1.033!
    '
    'txtFlashPoint
    '
    Me.txtFlashPoint.DataField = "FlashPoint"
    Me.txtFlashPoint.Height = 0.172!
    Me.txtFlashPoint.Left = 1.979!
    Me.txtFlashPoint.Name = "txtFlashPoint"
    Me.txtFlashPoint.Text = "FlashPoint"
    Me.txtFlashPoint.Top = 0.479!
    Me.txtFlashPoint.Visible = False
    Me.txtFlashPoint.Width = 1.033!
    '
    'txtShippingName
    '
    Me.txtShippingName.DataField = "ShippingName"
    Me.txtShippingName.Height = 0.182!
    Me.txtShippingName.Left = 2.742!
    Me.txtShippingName.Name = "txtShippingName"
    Me.txtShippingName.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtShippingName.Text = "ShippingName"
    Me.txtShippingName.Top = 0.021!
    Me.txtShippingName.Width = 2.985!
    '
    'txtModeNum
    '
    Me.txtModeNum.DataField = "ModeNum"
    Me.txtModeNum.Height = 0.172!
    Me.txtModeNum.Left = 0.208!
    Me.txtModeNum.Name = "txtModeNum"
    Me.txtModeNum.Text = "ModeNum"
    Me.txtModeNum.Top = 0.458!
    Me.txtModeNum.Visible = False
    Me.txtModeNum.Width = 1.033!
    '
    'txtLTDQTY
    '
    Me.txtLTDQTY.DataField = "LTDQTY"
    Me.txtLTDQTY.Height = 0.172!
    Me.txtLTDQTY.Left = 0.208!
    Me.txtLTDQTY.Name = "txtLTDQTY"
    Me.txtLTDQTY.Text = "LTDQTY"
    Me.txtLTDQTY.Top = 0.479!
    Me.txtLTDQTY.Visible = False
    Me.txtLTDQTY.Width = 1.033!
    '
    'txtShowSpecBox
    '
    Me.txtShowSpecBox.DataField = "ShowSpecBox"
    Me.txtShowSpecBox.Height = 0.172!
    Me.txtShowSpecBox.Left = 0.229!
    Me.txtShowSpecBox.Name = "txtShowSpecBox"
    Me.txtShowSpecBox.Text = "ShowSpecBox"
    Me.txtShowSpecBox.Top = 0.479!
    Me.txtShowSpecBox.Visible = False
    Me.txtShowSpecBox.Width = 1.033!
    '
    'txtRegType
    '
    Me.txtRegType.DataField = "RegType"
    Me.txtRegType.Height = 0.172!
    Me.txtRegType.Left = 0.229!
    Me.txtRegType.Name = "txtRegType"
    Me.txtRegType.Text = "RegType"
    Me.txtRegType.Top = 0.458!
    Me.txtRegType.Visible = False
    Me.txtRegType.Width = 1.033!
    '
    'txtUSEIDLABELLTDQTY
    '
    Me.txtUSEIDLABELLTDQTY.DataField = "USEIDLABELLTDQTY"
    Me.txtUSEIDLABELLTDQTY.Height = 0.172!
    Me.txtUSEIDLABELLTDQTY.Left = 3.104!
    Me.txtUSEIDLABELLTDQTY.Name = "txtUSEIDLABELLTDQTY"
    Me.txtUSEIDLABELLTDQTY.Text = "USEIDLABELLTDQTY"
    Me.txtUSEIDLABELLTDQTY.Top = 0.458!
    Me.txtUSEIDLABELLTDQTY.Visible = False
    Me.txtUSEIDLABELLTDQTY.Width = 1.033!
    '
    'txtChemicalID
    '
    Me.txtChemicalID.DataField = "ChemicalID"
    Me.txtChemicalID.Height = 0.2!
    Me.txtChemicalID.Left = 2.979!
    Me.txtChemicalID.Name = "txtChemicalID"
    Me.txtChemicalID.Text = "ChemicalID"
    Me.txtChemicalID.Top = 0.354!
    Me.txtChemicalID.Visible = False
    Me.txtChemicalID.Width = 1.0!
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text7, Me.Text1, Me.Text2, Me.Field1, Me.Field2, Me.Text3, Me.Field3, Me.Text4, Me.Text5, Me.txtOrderNum, Me.Text9, Me.txtReferenceNum, Me.Field5, Me.Field6, Me.Text10, Me.Text6, Me.Field7, Me.Field8, Me.Field9, Me.Text11, Me.Text12, Me.Text13, Me.Text14, Me.Text15, Me.Text16, Me.Text17, Me.Text18, Me.Field16, Me.Text20, Me.Text24, Me.Text22, Me.Text23, Me.Text28, Me.Text25, Me.Text29, Me.Text27, Me.Field29, Me.txtNewCompanyName, Me.txtNewCompanyAdd1, Me.txtNewCompanyCityStateZip, Me.txtTOCityStateZip, Me.Line1, Me.Line3, Me.Line6, Me.Line7, Me.Line8, Me.Line4, Me.Line9, Me.Line10, Me.Line11, Me.Line12, Me.Line16, Me.Line13, Me.Line17, Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.Line14, Me.Line27, Me.Line2, Me.Line23, Me.txtUserField, Me.txtModeID})
    Me.PageHeader.Height = 2.202777!
    Me.PageHeader.Name = "PageHeader"
    '
    'Text7
    '
    Me.Text7.Height = 0.1354445!
    Me.Text7.HyperLink = Nothing
    Me.Text7.Left = 0.08055556!
    Me.Text7.Name = "Text7"
    Me.Text7.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text7.Text = "Consignee"
    Me.Text7.Top = 0.8055556!
    Me.Text7.Width = 0.5638889!
    '
    'Text1
    '
    Me.Text1.Height = 0.244!
    Me.Text1.HyperLink = Nothing
    Me.Text1.Left = 2.456944!
    Me.Text1.Name = "Text1"
    Me.Text1.Style = "background-color: White; color: Black; font-size: 14pt; font-weight: bold; text-align: center"
    Me.Text1.Text = "Straight Bill of Lading"
    Me.Text1.Top = 0!
    Me.Text1.Width = 2.083333!
    '
    'Text2
    '
    Me.Text2.Height = 0.1416667!
    Me.Text2.HyperLink = Nothing
    Me.Text2.Left = 3.020833!
    Me.Text2.Name = "Text2"
    Me.Text2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text2.Text = "Original Non-Negotiable"
    Me.Text2.Top = 0.2416667!
    Me.Text2.Width = 1.25!
    '
    'Field1
    '
    Me.Field1.CanGrow = False
    Me.Field1.Height = 0.1652778!
    Me.Field1.Left = 0.4805556!
    Me.Field1.Name = "Field1"
    Me.Field1.Style = "background-color: White; color: Black; font-weight: bold; text-align: left"
    Me.Field1.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
    Me.Field1.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
    Me.Field1.Text = "PageNumber"
    Me.Field1.Top = 0.4430556!
    Me.Field1.Width = 0.1666667!
    '
    'Field2
    '
    Me.Field2.CanGrow = False
    Me.Field2.Height = 0.1652778!
    Me.Field2.Left = 0.9666666!
    Me.Field2.Name = "Field2"
    Me.Field2.Style = "background-color: White; color: Black; font-weight: bold; text-align: left"
    Me.Field2.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
    Me.Field2.Text = "TotalPageCount"
    Me.Field2.Top = 0.4430556!
    Me.Field2.Width = 0.2694444!
    '
    'Text3
    '
    Me.Text3.Height = 0.1569444!
    Me.Text3.HyperLink = Nothing
    Me.Text3.Left = 0.705!
    Me.Text3.Name = "Text3"
    Me.Text3.Style = "background-color: White; color: Black; font-weight: bold; text-align: left"
    Me.Text3.Text = "Of"
    Me.Text3.Top = 0.443!
    Me.Text3.Width = 0.197!
    '
    'Field3
    '
    Me.Field3.CanGrow = False
    Me.Field3.DataField = "Carrier"
    Me.Field3.Height = 0.1569444!
    Me.Field3.Left = 1.973611!
    Me.Field3.Name = "Field3"
    Me.Field3.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Field3.Text = "Carrier"
    Me.Field3.Top = 0.4430556!
    Me.Field3.Width = 2.5!
    '
    'Text4
    '
    Me.Text4.Height = 0.1666667!
    Me.Text4.HyperLink = Nothing
    Me.Text4.Left = 1.369444!
    Me.Text4.Name = "Text4"
    Me.Text4.Style = "background-color: White; color: Black; text-align: right"
    Me.Text4.Text = "Carrier"
    Me.Text4.Top = 0.4430556!
    Me.Text4.Width = 0.5!
    '
    'Text5
    '
    Me.Text5.Height = 0.1666667!
    Me.Text5.HyperLink = Nothing
    Me.Text5.Left = 5.840278!
    Me.Text5.Name = "Text5"
    Me.Text5.Style = "background-color: White; color: Black; font-size: 8pt; text-align: right"
    Me.Text5.Text = "SHIPPER #"
    Me.Text5.Top = 0!
    Me.Text5.Width = 0.6666667!
    '
    'txtOrderNum
    '
    Me.txtOrderNum.Height = 0.1666667!
    Me.txtOrderNum.HyperLink = Nothing
    Me.txtOrderNum.Left = 5.840278!
    Me.txtOrderNum.Name = "txtOrderNum"
    Me.txtOrderNum.Style = "background-color: White; color: Black; font-size: 8pt; text-align: right"
    Me.txtOrderNum.Text = "ORDER #"
    Me.txtOrderNum.Top = 0.1611111!
    Me.txtOrderNum.Width = 0.6666667!
    '
    'Text9
    '
    Me.Text9.Height = 0.1666667!
    Me.Text9.HyperLink = Nothing
    Me.Text9.Left = 5.840278!
    Me.Text9.Name = "Text9"
    Me.Text9.Style = "background-color: White; color: Black; font-size: 8pt; text-align: right"
    Me.Text9.Text = "DATE"
    Me.Text9.Top = 0.3222222!
    Me.Text9.Width = 0.6666667!
    '
    'txtReferenceNum
    '
    Me.txtReferenceNum.CanGrow = False
    Me.txtReferenceNum.DataField = "ReferenceNum"
    Me.txtReferenceNum.Height = 0.1569444!
    Me.txtReferenceNum.Left = 6.565278!
    Me.txtReferenceNum.Name = "txtReferenceNum"
    Me.txtReferenceNum.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.txtReferenceNum.Text = "ReferenceNum"
    Me.txtReferenceNum.Top = 0!
    Me.txtReferenceNum.Width = 1.083333!
    '
    'Field5
    '
    Me.Field5.CanGrow = False
    Me.Field5.DataField = "CompanyOrder"
    Me.Field5.Height = 0.1569444!
    Me.Field5.Left = 6.565278!
    Me.Field5.Name = "Field5"
    Me.Field5.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Field5.Text = "CompanyOrder"
    Me.Field5.Top = 0.1611111!
    Me.Field5.Width = 1.083333!
    '
    'Field6
    '
    Me.Field6.CanGrow = False
    Me.Field6.DataField = "ShipDate"
    Me.Field6.Height = 0.1537778!
    Me.Field6.Left = 6.565278!
    Me.Field6.Name = "Field6"
    Me.Field6.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Field6.Text = "PrintDate"
    Me.Field6.Top = 0.3222222!
    Me.Field6.Width = 1.0875!
    '
    'Text10
    '
    Me.Text10.Height = 0.177!
    Me.Text10.HyperLink = Nothing
    Me.Text10.Left = 0.081!
    Me.Text10.Name = "Text10"
    Me.Text10.Style = "background-color: White; color: Black; font-weight: bold; text-align: left"
    Me.Text10.Text = "Page"
    Me.Text10.Top = 0.433!
    Me.Text10.Width = 0.3625!
    '
    'Text6
    '
    Me.Text6.Height = 0.1412777!
    Me.Text6.HyperLink = Nothing
    Me.Text6.Left = 0.081!
    Me.Text6.Name = "Text6"
    Me.Text6.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Text6.Text = "TO:"
    Me.Text6.Top = 0.674!
    Me.Text6.Width = 0.2013889!
    '
    'Field7
    '
    Me.Field7.CanGrow = False
    Me.Field7.DataField = "Name"
    Me.Field7.Height = 0.1354445!
    Me.Field7.Left = 0.6444445!
    Me.Field7.Name = "Field7"
    Me.Field7.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field7.Text = "Name"
    Me.Field7.Top = 0.8055556!
    Me.Field7.Width = 2.795139!
    '
    'Field8
    '
    Me.Field8.CanGrow = False
    Me.Field8.DataField = "Address"
    Me.Field8.Height = 0.135!
    Me.Field8.Left = 0.6440001!
    Me.Field8.Name = "Field8"
    Me.Field8.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field8.Text = "Address"
    Me.Field8.Top = 0.956!
    Me.Field8.Width = 2.795139!
    '
    'Field9
    '
    Me.Field9.CanGrow = False
    Me.Field9.DataField = "Address2"
    Me.Field9.Height = 0.125!
    Me.Field9.Left = 0.6444445!
    Me.Field9.Name = "Field9"
    Me.Field9.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field9.Text = "Address2"
    Me.Field9.Top = 1.127778!
    Me.Field9.Width = 2.795139!
    '
    'Text11
    '
    Me.Text11.Height = 0.1354445!
    Me.Text11.HyperLink = Nothing
    Me.Text11.Left = 0.08055556!
    Me.Text11.Name = "Text11"
    Me.Text11.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text11.Text = "City"
    Me.Text11.Top = 1.288889!
    Me.Text11.Width = 0.5638889!
    '
    'Text12
    '
    Me.Text12.Height = 0.1354445!
    Me.Text12.HyperLink = Nothing
    Me.Text12.Left = 0.08055556!
    Me.Text12.Name = "Text12"
    Me.Text12.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text12.Text = "Street"
    Me.Text12.Top = 0.9666666!
    Me.Text12.Width = 0.5638889!
    '
    'Text13
    '
    Me.Text13.Height = 0.1409999!
    Me.Text13.HyperLink = Nothing
    Me.Text13.Left = 3.544445!
    Me.Text13.Name = "Text13"
    Me.Text13.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Text13.Text = "FROM:"
    Me.Text13.Top = 0.725!
    Me.Text13.Width = 0.4236111!
    '
    'Text14
    '
    Me.Text14.Height = 0.1409722!
    Me.Text14.HyperLink = Nothing
    Me.Text14.Left = 0.08055556!
    Me.Text14.Name = "Text14"
    Me.Text14.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text14.Text = "Bill to:"
    Me.Text14.Top = 1.611111!
    Me.Text14.Width = 0.4194444!
    '
    'Text15
    '
    Me.Text15.Height = 0.1451666!
    Me.Text15.HyperLink = Nothing
    Me.Text15.Left = 3.544445!
    Me.Text15.Name = "Text15"
    Me.Text15.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text15.Text = "Shipper"
    Me.Text15.Top = 0.8458334!
    Me.Text15.Width = 0.5638889!
    '
    'Text16
    '
    Me.Text16.Height = 0.1451666!
    Me.Text16.HyperLink = Nothing
    Me.Text16.Left = 3.544445!
    Me.Text16.Name = "Text16"
    Me.Text16.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text16.Text = "City"
    Me.Text16.Top = 1.168056!
    Me.Text16.Width = 0.5638889!
    '
    'Text17
    '
    Me.Text17.Height = 0.1451666!
    Me.Text17.HyperLink = Nothing
    Me.Text17.Left = 3.544445!
    Me.Text17.Name = "Text17"
    Me.Text17.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text17.Text = "Street"
    Me.Text17.Top = 1.006944!
    Me.Text17.Width = 0.5638889!
    '
    'Text18
    '
    Me.Text18.Height = 0.1625561!
    Me.Text18.HyperLink = Nothing
    Me.Text18.Left = 3.564583!
    Me.Text18.Name = "Text18"
    Me.Text18.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: right"
    Me.Text18.Text = "EMERGENCY CONTACT:"
    Me.Text18.Top = 1.369444!
    Me.Text18.Width = 1.369417!
    '
    'Field16
    '
    Me.Field16.CanGrow = False
    Me.Field16.DataField = "EmergencyNum"
    Me.Field16.Height = 0.2720001!
    Me.Field16.Left = 5.02!
    Me.Field16.Name = "Field16"
    Me.Field16.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field16.Text = "EmergencyNum"
    Me.Field16.Top = 1.316!
    Me.Field16.Width = 2.618!
    '
    'Text20
    '
    Me.Text20.Height = 0.1416667!
    Me.Text20.HyperLink = Nothing
    Me.Text20.Left = 3.826389!
    Me.Text20.Name = "Text20"
    Me.Text20.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Text20.Text = "BASIC DESCRIPTION"
    Me.Text20.Top = 1.731944!
    Me.Text20.Width = 1.175!
    '
    'Text24
    '
    Me.Text24.Height = 0.2719441!
    Me.Text24.HyperLink = Nothing
    Me.Text24.Left = 2.799305!
    Me.Text24.Name = "Text24"
    Me.Text24.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: center"
    Me.Text24.Text = "Identification Number, Proper Shipping Name, Hazard Class, (Sub-Risk,) Packing Group (if applicable)"
    Me.Text24.Top = 1.893056!
    Me.Text24.Width = 2.9!
    '
    'Text22
    '
    Me.Text22.Height = 0.1350002!
    Me.Text22.HyperLink = Nothing
    Me.Text22.Left = 0.08055604!
    Me.Text22.Name = "Text22"
    Me.Text22.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text22.Text = "NUMBER OF UNITS  AND CONTAINER TYPE"
    Me.Text22.Top = 2.034!
    Me.Text22.Width = 2.376389!
    '
    'Text23
    '
    Me.Text23.Height = 0.125!
    Me.Text23.HyperLink = Nothing
    Me.Text23.Left = 2.497!
    Me.Text23.Name = "Text23"
    Me.Text23.Style = "color: Black; font-size: 8pt; text-align: left"
    Me.Text23.Text = "HM"
    Me.Text23.Top = 2.034!
    Me.Text23.Width = 0.2016391!
    '
    'Text28
    '
    Me.Text28.Height = 0.2819445!
    Me.Text28.HyperLink = Nothing
    Me.Text28.Left = 5.759722!
    Me.Text28.Name = "Text28"
    Me.Text28.Style = "background-color: White; color: Black; font-size: 8pt; text-align: center"
    Me.Text28.Text = "Total Quantity"
    Me.Text28.Top = 1.893056!
    Me.Text28.Width = 0.4430556!
    '
    'Text25
    '
    Me.Text25.Height = 0.2819445!
    Me.Text25.HyperLink = Nothing
    Me.Text25.Left = 6.283333!
    Me.Text25.Name = "Text25"
    Me.Text25.Style = "background-color: White; color: Black; font-size: 8pt; text-align: center"
    Me.Text25.Text = "Weight/ Volume"
    Me.Text25.Top = 1.893056!
    Me.Text25.Width = 0.4430556!
    '
    'Text29
    '
    Me.Text29.Height = 0.125!
    Me.Text29.HyperLink = Nothing
    Me.Text29.Left = 6.847222!
    Me.Text29.Name = "Text29"
    Me.Text29.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text29.Text = "Rate"
    Me.Text29.Top = 2.034!
    Me.Text29.Width = 0.2819445!
    '
    'Text27
    '
    Me.Text27.Height = 0.1350002!
    Me.Text27.HyperLink = Nothing
    Me.Text27.Left = 7.25!
    Me.Text27.Name = "Text27"
    Me.Text27.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text27.Text = "Charges"
    Me.Text27.Top = 2.034!
    Me.Text27.Width = 0.4027778!
    '
    'Field29
    '
    Me.Field29.CanGrow = False
    Me.Field29.DataField = "ROUTE"
    Me.Field29.Height = 0.1409722!
    Me.Field29.Left = 0.54375!
    Me.Field29.Name = "Field29"
    Me.Field29.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field29.Text = "ROUTE"
    Me.Field29.Top = 1.611111!
    Me.Field29.Width = 7.06875!
    '
    'txtNewCompanyName
    '
    Me.txtNewCompanyName.Height = 0.1263889!
    Me.txtNewCompanyName.Left = 4.16875!
    Me.txtNewCompanyName.Name = "txtNewCompanyName"
    Me.txtNewCompanyName.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtNewCompanyName.Text = "NewCompanyName"
    Me.txtNewCompanyName.Top = 0.8256944!
    Me.txtNewCompanyName.Width = 3.222222!
    '
    'txtNewCompanyAdd1
    '
    Me.txtNewCompanyAdd1.Height = 0.1263889!
    Me.txtNewCompanyAdd1.Left = 4.16875!
    Me.txtNewCompanyAdd1.Name = "txtNewCompanyAdd1"
    Me.txtNewCompanyAdd1.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtNewCompanyAdd1.Text = "NewCompanyAdd1"
    Me.txtNewCompanyAdd1.Top = 0.9868056!
    Me.txtNewCompanyAdd1.Width = 3.222222!
    '
    'txtNewCompanyCityStateZip
    '
    Me.txtNewCompanyCityStateZip.Height = 0.1263889!
    Me.txtNewCompanyCityStateZip.Left = 4.16875!
    Me.txtNewCompanyCityStateZip.Name = "txtNewCompanyCityStateZip"
    Me.txtNewCompanyCityStateZip.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtNewCompanyCityStateZip.Text = "NewCompanyCityStateZip"
    Me.txtNewCompanyCityStateZip.Top = 1.168056!
    Me.txtNewCompanyCityStateZip.Width = 3.222222!
    '
    'txtTOCityStateZip
    '
    Me.txtTOCityStateZip.Height = 0.1409722!
    Me.txtTOCityStateZip.HyperLink = Nothing
    Me.txtTOCityStateZip.Left = 0.6444445!
    Me.txtTOCityStateZip.Name = "txtTOCityStateZip"
    Me.txtTOCityStateZip.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtTOCityStateZip.Text = "{PrintPaperWork.City}, {PrintPaperWork.State}  {PrintPaperWork.PostalCode}"
    Me.txtTOCityStateZip.Top = 1.288889!
    Me.txtTOCityStateZip.Width = 2.799305!
    '
    'Line1
    '
    Me.Line1.Height = 0!
    Me.Line1.Left = 0.04027778!
    Me.Line1.LineWeight = 2.0!
    Me.Line1.Name = "Line1"
    Me.Line1.Top = 0.6416667!
    Me.Line1.Width = 7.6125!
    Me.Line1.X1 = 0.04027778!
    Me.Line1.X2 = 7.652778!
    Me.Line1.Y1 = 0.6416667!
    Me.Line1.Y2 = 0.6416667!
    '
    'Line3
    '
    Me.Line3.Height = 0!
    Me.Line3.Left = 0.6440001!
    Me.Line3.LineWeight = 1.0!
    Me.Line3.Name = "Line3"
    Me.Line3.Top = 0.9580001!
    Me.Line3.Width = 2.822223!
    Me.Line3.X1 = 0.6440001!
    Me.Line3.X2 = 3.466223!
    Me.Line3.Y1 = 0.9580001!
    Me.Line3.Y2 = 0.9580001!
    '
    'Line6
    '
    Me.Line6.Height = 0!
    Me.Line6.Left = 0.6440001!
    Me.Line6.LineWeight = 1.0!
    Me.Line6.Name = "Line6"
    Me.Line6.Top = 1.108!
    Me.Line6.Width = 2.822223!
    Me.Line6.X1 = 0.6440001!
    Me.Line6.X2 = 3.466223!
    Me.Line6.Y1 = 1.108!
    Me.Line6.Y2 = 1.108!
    '
    'Line7
    '
    Me.Line7.Height = 0!
    Me.Line7.Left = 0.6435556!
    Me.Line7.LineWeight = 1.0!
    Me.Line7.Name = "Line7"
    Me.Line7.Top = 1.2695!
    Me.Line7.Width = 2.822222!
    Me.Line7.X1 = 0.6435556!
    Me.Line7.X2 = 3.465778!
    Me.Line7.Y1 = 1.2695!
    Me.Line7.Y2 = 1.2695!
    '
    'Line8
    '
    Me.Line8.Height = 0!
    Me.Line8.Left = 0.6440001!
    Me.Line8.LineWeight = 1.0!
    Me.Line8.Name = "Line8"
    Me.Line8.Top = 1.430222!
    Me.Line8.Width = 2.822223!
    Me.Line8.X1 = 0.6440001!
    Me.Line8.X2 = 3.466223!
    Me.Line8.Y1 = 1.430222!
    Me.Line8.Y2 = 1.430222!
    '
    'Line4
    '
    Me.Line4.Height = 0!
    Me.Line4.Left = 0.04027778!
    Me.Line4.LineWeight = 1.0!
    Me.Line4.Name = "Line4"
    Me.Line4.Top = 1.579167!
    Me.Line4.Width = 7.6125!
    Me.Line4.X1 = 0.04027778!
    Me.Line4.X2 = 7.652778!
    Me.Line4.Y1 = 1.579167!
    Me.Line4.Y2 = 1.579167!
    '
    'Line9
    '
    Me.Line9.Height = 0!
    Me.Line9.Left = 4.148611!
    Me.Line9.LineWeight = 1.0!
    Me.Line9.Name = "Line9"
    Me.Line9.Top = 0.9666666!
    Me.Line9.Width = 2.822222!
    Me.Line9.X1 = 4.148611!
    Me.Line9.X2 = 6.970833!
    Me.Line9.Y1 = 0.9666666!
    Me.Line9.Y2 = 0.9666666!
    '
    'Line10
    '
    Me.Line10.Height = 0!
    Me.Line10.Left = 4.148611!
    Me.Line10.LineWeight = 1.0!
    Me.Line10.Name = "Line10"
    Me.Line10.Top = 1.127778!
    Me.Line10.Width = 2.822222!
    Me.Line10.X1 = 4.148611!
    Me.Line10.X2 = 6.970833!
    Me.Line10.Y1 = 1.127778!
    Me.Line10.Y2 = 1.127778!
    '
    'Line11
    '
    Me.Line11.Height = 0!
    Me.Line11.Left = 4.149!
    Me.Line11.LineWeight = 1.0!
    Me.Line11.Name = "Line11"
    Me.Line11.Top = 1.299!
    Me.Line11.Width = 2.822222!
    Me.Line11.X1 = 4.149!
    Me.Line11.X2 = 6.971222!
    Me.Line11.Y1 = 1.299!
    Me.Line11.Y2 = 1.299!
    '
    'Line12
    '
    Me.Line12.Height = 0!
    Me.Line12.Left = 0.04!
    Me.Line12.LineWeight = 1.0!
    Me.Line12.Name = "Line12"
    Me.Line12.Top = 1.742!
    Me.Line12.Width = 7.6125!
    Me.Line12.X1 = 0.04!
    Me.Line12.X2 = 7.6525!
    Me.Line12.Y1 = 1.742!
    Me.Line12.Y2 = 1.742!
    '
    'Line16
    '
    Me.Line16.Height = 0!
    Me.Line16.Left = 0.04!
    Me.Line16.LineWeight = 1.0!
    Me.Line16.Name = "Line16"
    Me.Line16.Top = 2.185!
    Me.Line16.Width = 7.6125!
    Me.Line16.X1 = 0.04!
    Me.Line16.X2 = 7.6525!
    Me.Line16.Y1 = 2.185!
    Me.Line16.Y2 = 2.185!
    '
    'Line13
    '
    Me.Line13.Height = 0.463889!
    Me.Line13.Left = 2.497222!
    Me.Line13.LineWeight = 1.0!
    Me.Line13.Name = "Line13"
    Me.Line13.Top = 1.731944!
    Me.Line13.Width = 0!
    Me.Line13.X1 = 2.497222!
    Me.Line13.X2 = 2.497222!
    Me.Line13.Y1 = 1.731944!
    Me.Line13.Y2 = 2.195833!
    '
    'Line17
    '
    Me.Line17.Height = 0.463889!
    Me.Line17.Left = 2.694444!
    Me.Line17.LineWeight = 1.0!
    Me.Line17.Name = "Line17"
    Me.Line17.Top = 1.731944!
    Me.Line17.Width = 0!
    Me.Line17.X1 = 2.694444!
    Me.Line17.X2 = 2.694444!
    Me.Line17.Y1 = 1.731944!
    Me.Line17.Y2 = 2.195833!
    '
    'Line18
    '
    Me.Line18.Height = 0.463889!
    Me.Line18.Left = 5.759722!
    Me.Line18.LineWeight = 1.0!
    Me.Line18.Name = "Line18"
    Me.Line18.Top = 1.731944!
    Me.Line18.Width = 0!
    Me.Line18.X1 = 5.759722!
    Me.Line18.X2 = 5.759722!
    Me.Line18.Y1 = 1.731944!
    Me.Line18.Y2 = 2.195833!
    '
    'Line19
    '
    Me.Line19.Height = 0.463889!
    Me.Line19.Left = 6.283333!
    Me.Line19.LineWeight = 1.0!
    Me.Line19.Name = "Line19"
    Me.Line19.Top = 1.731944!
    Me.Line19.Width = 0!
    Me.Line19.X1 = 6.283333!
    Me.Line19.X2 = 6.283333!
    Me.Line19.Y1 = 1.731944!
    Me.Line19.Y2 = 2.195833!
    '
    'Line20
    '
    Me.Line20.Height = 0.463889!
    Me.Line20.Left = 6.766667!
    Me.Line20.LineWeight = 1.0!
    Me.Line20.Name = "Line20"
    Me.Line20.Top = 1.731944!
    Me.Line20.Width = 0!
    Me.Line20.X1 = 6.766667!
    Me.Line20.X2 = 6.766667!
    Me.Line20.Y1 = 1.731944!
    Me.Line20.Y2 = 2.195833!
    '
    'Line21
    '
    Me.Line21.Height = 0.463889!
    Me.Line21.Left = 7.189583!
    Me.Line21.LineWeight = 1.0!
    Me.Line21.Name = "Line21"
    Me.Line21.Top = 1.731944!
    Me.Line21.Width = 0!
    Me.Line21.X1 = 7.189583!
    Me.Line21.X2 = 7.189583!
    Me.Line21.Y1 = 1.731944!
    Me.Line21.Y2 = 2.195833!
    '
    'Line14
    '
    Me.Line14.Height = 1.551389!
    Me.Line14.Left = 0.04027778!
    Me.Line14.LineWeight = 1.0!
    Me.Line14.Name = "Line14"
    Me.Line14.Top = 0.6444445!
    Me.Line14.Width = 0!
    Me.Line14.X1 = 0.04027778!
    Me.Line14.X2 = 0.04027778!
    Me.Line14.Y1 = 0.6444445!
    Me.Line14.Y2 = 2.195833!
    '
    'Line27
    '
    Me.Line27.Height = 1.551389!
    Me.Line27.Left = 7.652778!
    Me.Line27.LineWeight = 1.0!
    Me.Line27.Name = "Line27"
    Me.Line27.Top = 0.6444445!
    Me.Line27.Width = 0!
    Me.Line27.X1 = 7.652778!
    Me.Line27.X2 = 7.652778!
    Me.Line27.Y1 = 0.6444445!
    Me.Line27.Y2 = 2.195833!
    '
    'Line2
    '
    Me.Line2.Height = 0.9263884!
    Me.Line2.Left = 3.504167!
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.Top = 0.6444445!
    Me.Line2.Width = 0!
    Me.Line2.X1 = 3.504167!
    Me.Line2.X2 = 3.504167!
    Me.Line2.Y1 = 0.6444445!
    Me.Line2.Y2 = 1.570833!
    '
    'Line23
    '
    Me.Line23.Height = 0.0006940365!
    Me.Line23.Left = 0.4027778!
    Me.Line23.LineWeight = 1.0!
    Me.Line23.Name = "Line23"
    Me.Line23.Top = 2.195139!
    Me.Line23.Width = 0!
    Me.Line23.X1 = 0.4027778!
    Me.Line23.X2 = 0.4027778!
    Me.Line23.Y1 = 2.195139!
    Me.Line23.Y2 = 2.195833!
    '
    'txtUserField
    '
    Me.txtUserField.CanGrow = False
    Me.txtUserField.DataField = "UserField"
    Me.txtUserField.Height = 0.1569444!
    Me.txtUserField.Left = 4.72!
    Me.txtUserField.Name = "txtUserField"
    Me.txtUserField.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text-align: left"
    Me.txtUserField.Text = "UserField"
    Me.txtUserField.Top = 0.157!
    Me.txtUserField.Visible = False
    Me.txtUserField.Width = 1.083333!
    '
    'txtModeID
    '
    Me.txtModeID.CanGrow = False
    Me.txtModeID.DataField = "ModeID"
    Me.txtModeID.Height = 0.1569444!
    Me.txtModeID.Left = 4.691!
    Me.txtModeID.Name = "txtModeID"
    Me.txtModeID.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: normal; text-align: left"
    Me.txtModeID.Text = "ModeID"
    Me.txtModeID.Top = 0.157!
    Me.txtModeID.Visible = False
    Me.txtModeID.Width = 1.083333!
    '
    'PageFooter
    '
    Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.imgFacsig, Me.txtFullName, Me.Box2, Me.txtPrepaid, Me.Text34, Me.Text31, Me.Box7, Me.Box6, Me.Box5, Me.Box4, Me.Box1, Me.Box3, Me.Text30, Me.Text35, Me.Text32, Me.Text38, Me.Text40, Me.Text41, Me.Text37, Me.Text42, Me.Text44, Me.Text45, Me.Text46, Me.Text47, Me.Text39, Me.Text48, Me.Text49, Me.Text51, Me.Text53, Me.Text54, Me.Text55, Me.Text56, Me.Text43, Me.Text57, Me.Text58, Me.Text59, Me.Text60, Me.Field24, Me.Text61, Me.Field26, Me.Field28, Me.txtTenderedYes, Me.txtTenderedNo, Me.Field31, Me.Field32, Me.txtCOD, Me.txtCODAmt, Me.txtCollect, Me.txtCODFee, Me.txtTotalCharges, Me.txtFREIGHTCOLLECT, Me.Field36, Me.Field37, Me.Field38, Me.Field39, Me.Line14Section6, Me.Line27Section6, Me.Line26, Me.Line28, Me.Line29, Me.Line30, Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, Me.Line37, Me.Line38, Me.Line25, Me.Line41, Me.Line39, Me.Line42, Me.Line40, Me.Line43, Me.Line44, Me.Line45, Me.txtEmployeeID, Me.Line5})
    Me.PageFooter.Height = 3.745833!
    Me.PageFooter.Name = "PageFooter"
    '
    'imgFacsig
    '
    Me.imgFacsig.Height = 0.5!
    Me.imgFacsig.HyperLink = Nothing
    Me.imgFacsig.ImageData = Nothing
    Me.imgFacsig.Left = 1.833!
    Me.imgFacsig.LineColor = System.Drawing.Color.FromArgb(255, 255, 255)
    Me.imgFacsig.Name = "imgFacsig"
    Me.imgFacsig.Top = 1.225!
    Me.imgFacsig.Width = 2.113!
    '
    'txtFullName
    '
    Me.txtFullName.Height = 0.145!
    Me.txtFullName.HyperLink = Nothing
    Me.txtFullName.Left = 1.973!
    Me.txtFullName.Name = "txtFullName"
    Me.txtFullName.Style = "color: Black; font-size: 8pt; text-align: left"
    Me.txtFullName.Text = ""
    Me.txtFullName.Top = 1.481!
    Me.txtFullName.Width = 1.783!
    '
    'Box2
    '
    Me.Box2.BackColor = System.Drawing.Color.White
    Me.Box2.Height = 0.1369999!
    Me.Box2.Left = 6.565001!
    Me.Box2.Name = "Box2"
    Me.Box2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Box2.Top = 0.594!
    Me.Box2.Width = 0.125!
    '
    'txtPrepaid
    '
    Me.txtPrepaid.Height = 0.121!
    Me.txtPrepaid.HyperLink = Nothing
    Me.txtPrepaid.Left = 6.576!
    Me.txtPrepaid.Name = "txtPrepaid"
    Me.txtPrepaid.Style = "color: Black; font-size: 8pt; text-align: left"
    Me.txtPrepaid.Text = "X"
    Me.txtPrepaid.Top = 0.5840001!
    Me.txtPrepaid.Width = 0.1006944!
    '
    'Text34
    '
    Me.Text34.Height = 0.2!
    Me.Text34.HyperLink = Nothing
    Me.Text34.Left = 2.134722!
    Me.Text34.Name = "Text34"
    Me.Text34.Style = "background-color: White; color: Black; font-size: 12pt; text-align: left"
    Me.Text34.Text = "Yes"
    Me.Text34.Top = 0.04027778!
    Me.Text34.Width = 0.3222222!
    '
    'Text31
    '
    Me.Text31.Height = 0.2!
    Me.Text31.HyperLink = Nothing
    Me.Text31.Left = 2.775!
    Me.Text31.Name = "Text31"
    Me.Text31.Style = "background-color: White; color: Black; font-size: 12pt; text-align: left"
    Me.Text31.Text = "No"
    Me.Text31.Top = 0.04027778!
    Me.Text31.Width = 0.2620001!
    '
    'Box7
    '
    Me.Box7.BackColor = System.Drawing.Color.White
    Me.Box7.Height = 0.1916667!
    Me.Box7.Left = 4.388!
    Me.Box7.Name = "Box7"
    Me.Box7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Box7.Top = 0.483!
    Me.Box7.Width = 0.2013889!
    '
    'Box6
    '
    Me.Box6.BackColor = System.Drawing.Color.White
    Me.Box6.Height = 0.137!
    Me.Box6.Left = 6.887001!
    Me.Box6.Name = "Box6"
    Me.Box6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Box6.Top = 1.51!
    Me.Box6.Width = 0.1208333!
    '
    'Box5
    '
    Me.Box5.BackColor = System.Drawing.Color.White
    Me.Box5.Height = 0.1369999!
    Me.Box5.Left = 6.565001!
    Me.Box5.Name = "Box5"
    Me.Box5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Box5.Top = 0.7550001!
    Me.Box5.Width = 0.125!
    '
    'Box4
    '
    Me.Box4.BackColor = System.Drawing.Color.White
    Me.Box4.Height = 0.1916667!
    Me.Box4.Left = 1.409722!
    Me.Box4.Name = "Box4"
    Me.Box4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Box4.Top = 0.3222222!
    Me.Box4.Width = 0.2013889!
    '
    'Box1
    '
    Me.Box1.BackColor = System.Drawing.Color.White
    Me.Box1.Height = 0.1916667!
    Me.Box1.Left = 2.456944!
    Me.Box1.Name = "Box1"
    Me.Box1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Box1.Top = 0.04027778!
    Me.Box1.Width = 0.2013889!
    '
    'Box3
    '
    Me.Box3.BackColor = System.Drawing.Color.White
    Me.Box3.Height = 0.1916667!
    Me.Box3.Left = 3.020833!
    Me.Box3.Name = "Box3"
    Me.Box3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Box3.Top = 0.04027778!
    Me.Box3.Width = 0.2013889!
    '
    'Text30
    '
    Me.Text30.Height = 0.2083333!
    Me.Text30.HyperLink = Nothing
    Me.Text30.Left = 0.08055556!
    Me.Text30.Name = "Text30"
    Me.Text30.Style = "background-color: White; color: Black; font-size: 12pt; font-weight: bold; text-align: left"
    Me.Text30.Text = "PLACARDS TENDERED"
    Me.Text30.Top = 0.04027778!
    Me.Text30.Width = 1.941667!
    '
    'Text35
    '
    Me.Text35.Height = 0.2!
    Me.Text35.HyperLink = Nothing
    Me.Text35.Left = 0.2013889!
    Me.Text35.Name = "Text35"
    Me.Text35.Style = "background-color: White; color: Black; font-size: 12pt; text-align: left"
    Me.Text35.Text = "ERG Checked"
    Me.Text35.Top = 0.3222222!
    Me.Text35.Width = 1.155556!
    '
    'Text32
    '
    Me.Text32.Height = 0.90625!
    Me.Text32.HyperLink = Nothing
    Me.Text32.Left = 0.08055556!
    Me.Text32.Name = "Text32"
    Me.Text32.Style = "background-color: White; color: Black; font-size: 6pt; text-align: left"
    Me.Text32.Text = resources.GetString("Text32.Text")
    Me.Text32.Top = 0.6041667!
    Me.Text32.Width = 1.309028!
    '
    'Text38
    '
    Me.Text38.Height = 0.6658335!
    Me.Text38.HyperLink = Nothing
    Me.Text38.Left = 1.531!
    Me.Text38.Name = "Text38"
    Me.Text38.Style = "color: Black; font-size: 6pt; text-align: left"
    Me.Text38.Text = resources.GetString("Text38.Text")
    Me.Text38.Top = 0.645!
    Me.Text38.Width = 2.254!
    '
    'Text40
    '
    Me.Text40.Height = 0.1458333!
    Me.Text40.HyperLink = Nothing
    Me.Text40.Left = 1.530556!
    Me.Text40.Name = "Text40"
    Me.Text40.Style = "background-color: White; color: Black; font-family: Arial Narrow; font-size: 6pt; text-align: left"
    Me.Text40.Text = "Signature"
    Me.Text40.Top = 1.510417!
    Me.Text40.Width = 0.3924442!
    '
    'Text41
    '
    Me.Text41.Height = 0.1208333!
    Me.Text41.HyperLink = Nothing
    Me.Text41.Left = 0.6847223!
    Me.Text41.Name = "Text41"
    Me.Text41.Style = "background-color: White; color: Black; font-size: 6pt; text-align: left"
    Me.Text41.Text = "Per"
    Me.Text41.Top = 1.530556!
    Me.Text41.Width = 0.1638889!
    '
    'Text37
    '
    Me.Text37.Height = 0.1208333!
    Me.Text37.HyperLink = Nothing
    Me.Text37.Left = 3.935!
    Me.Text37.Name = "Text37"
    Me.Text37.Style = "background-color: White; color: Black; font-size: 6pt; text-align: left"
    Me.Text37.Text = "REMIT C.O.D. TO:"
    Me.Text37.Top = 0.081!
    Me.Text37.Width = 0.725!
    '
    'Text42
    '
    Me.Text42.Height = 0.1208333!
    Me.Text42.HyperLink = Nothing
    Me.Text42.Left = 3.935!
    Me.Text42.Name = "Text42"
    Me.Text42.Style = "background-color: White; color: Black; font-size: 6pt; text-align: left"
    Me.Text42.Text = "ADDRESS:"
    Me.Text42.Top = 0.2421111!
    Me.Text42.Width = 0.725!
    '
    'Text44
    '
    Me.Text44.Height = 0.7054445!
    Me.Text44.HyperLink = Nothing
    Me.Text44.Left = 3.904666!
    Me.Text44.Name = "Text44"
    Me.Text44.Style = "background-color: White; color: Black; font-size: 6pt; text-align: left"
    Me.Text44.Text = resources.GetString("Text44.Text")
    Me.Text44.Top = 0.8052223!
    Me.Text44.Width = 2.015278!
    '
    'Text45
    '
    Me.Text45.Height = 0.2083333!
    Me.Text45.HyperLink = Nothing
    Me.Text45.Left = 3.944944!
    Me.Text45.Name = "Text45"
    Me.Text45.Style = "background-color: White; color: Black; font-size: 12pt; font-weight: bold; text-align: left"
    Me.Text45.Text = "COD"
    Me.Text45.Top = 0.483!
    Me.Text45.Width = 0.4027778!
    '
    'Text46
    '
    Me.Text46.Height = 0.2116667!
    Me.Text46.HyperLink = Nothing
    Me.Text46.Left = 4.690944!
    Me.Text46.Name = "Text46"
    Me.Text46.Style = "background-color: White; color: Black; font-size: 12pt; text-align: left"
    Me.Text46.Text = "AMT "
    Me.Text46.Top = 0.4826668!
    Me.Text46.Width = 0.4139999!
    '
    'Text47
    '
    Me.Text47.Height = 0!
    Me.Text47.HyperLink = Nothing
    Me.Text47.Left = 4.954167!
    Me.Text47.Name = "Text47"
    Me.Text47.Style = "background-color: White; color: Black; font-family: Microsoft Sans Serif; font-size: 6pt; text-align: left"
    Me.Text47.Text = "(signature of consignor)"
    Me.Text47.Top = 1.731944!
    Me.Text47.Width = 0!
    '
    'Text39
    '
    Me.Text39.Height = 0.1349444!
    Me.Text39.HyperLink = Nothing
    Me.Text39.Left = 6.081944!
    Me.Text39.Name = "Text39"
    Me.Text39.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text39.Text = "COD FEE:"
    Me.Text39.Top = 0.4430556!
    Me.Text39.Width = 0.5638889!
    '
    'Text48
    '
    Me.Text48.Height = 0.1358333!
    Me.Text48.HyperLink = Nothing
    Me.Text48.Left = 6.081944!
    Me.Text48.Name = "Text48"
    Me.Text48.Style = "background-color: White; color: Black; font-size: 8pt; text-align: right"
    Me.Text48.Text = "Prepaid"
    Me.Text48.Top = 0.6041667!
    Me.Text48.Width = 0.4430556!
    '
    'Text49
    '
    Me.Text49.Height = 0.1457223!
    Me.Text49.HyperLink = Nothing
    Me.Text49.Left = 6.081944!
    Me.Text49.Name = "Text49"
    Me.Text49.Style = "background-color: White; color: Black; font-size: 8pt; text-align: right"
    Me.Text49.Text = "Collect"
    Me.Text49.Top = 0.7652778!
    Me.Text49.Width = 0.4430556!
    '
    'Text51
    '
    Me.Text51.Height = 0.2819445!
    Me.Text51.HyperLink = Nothing
    Me.Text51.Left = 6.081944!
    Me.Text51.Name = "Text51"
    Me.Text51.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Text51.Text = "Total Charges"
    Me.Text51.Top = 0.9666666!
    Me.Text51.Width = 0.4430556!
    '
    'Text53
    '
    Me.Text53.Height = 0.1520001!
    Me.Text53.HyperLink = Nothing
    Me.Text53.Left = 6.283!
    Me.Text53.Name = "Text53"
    Me.Text53.Style = "background-color: White; color: Black; font-size: 8pt; text-align: center"
    Me.Text53.Text = "Freight Charges"
    Me.Text53.Top = 1.248!
    Me.Text53.Width = 1.006944!
    '
    'Text54
    '
    Me.Text54.Height = 0.3625!
    Me.Text54.HyperLink = Nothing
    Me.Text54.Left = 6.081944!
    Me.Text54.Name = "Text54"
    Me.Text54.Style = "background-color: White; color: Black; font-size: 6pt; text-align: left"
    Me.Text54.Text = "Freight Prepaid except when box at right is checked"
    Me.Text54.Top = 1.409722!
    Me.Text54.Width = 0.725!
    '
    'Text55
    '
    Me.Text55.Height = 0.3625!
    Me.Text55.HyperLink = Nothing
    Me.Text55.Left = 7.089!
    Me.Text55.Name = "Text55"
    Me.Text55.Style = "background-color: White; color: Black; font-size: 6pt; text-align: left"
    Me.Text55.Text = "Check box if charges are to be collect"
    Me.Text55.Top = 1.389!
    Me.Text55.Width = 0.4940001!
    '
    'Text56
    '
    Me.Text56.Height = 0.7055556!
    Me.Text56.HyperLink = Nothing
    Me.Text56.Left = 0.08055556!
    Me.Text56.Name = "Text56"
    Me.Text56.Style = "background-color: White; color: Black; font-size: 6pt; text-align: left"
    Me.Text56.Text = resources.GetString("Text56.Text")
    Me.Text56.Top = 1.772222!
    Me.Text56.Width = 7.491667!
    '
    'Text43
    '
    Me.Text43.Height = 0.1416667!
    Me.Text43.HyperLink = Nothing
    Me.Text43.Left = 0.1208333!
    Me.Text43.Name = "Text43"
    Me.Text43.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Text43.Text = "SHIPPER"
    Me.Text43.Top = 2.584722!
    Me.Text43.Width = 0.5638889!
    '
    'Text57
    '
    Me.Text57.Height = 0.1416667!
    Me.Text57.HyperLink = Nothing
    Me.Text57.Left = 0.1208333!
    Me.Text57.Name = "Text57"
    Me.Text57.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Text57.Text = "PER"
    Me.Text57.Top = 2.826389!
    Me.Text57.Width = 0.5638889!
    '
    'Text58
    '
    Me.Text58.Height = 0.1416667!
    Me.Text58.HyperLink = Nothing
    Me.Text58.Left = 3.906945!
    Me.Text58.Name = "Text58"
    Me.Text58.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Text58.Text = "CARRIER"
    Me.Text58.Top = 2.584722!
    Me.Text58.Width = 0.5638889!
    '
    'Text59
    '
    Me.Text59.Height = 0.1416667!
    Me.Text59.HyperLink = Nothing
    Me.Text59.Left = 3.906945!
    Me.Text59.Name = "Text59"
    Me.Text59.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Text59.Text = "PER"
    Me.Text59.Top = 2.826389!
    Me.Text59.Width = 0.5638889!
    '
    'Text60
    '
    Me.Text60.Height = 0.1611111!
    Me.Text60.HyperLink = Nothing
    Me.Text60.Left = 3.906945!
    Me.Text60.Name = "Text60"
    Me.Text60.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.Text60.Text = "DATE"
    Me.Text60.Top = 3.068056!
    Me.Text60.Width = 0.5638889!
    '
    'Field24
    '
    Me.Field24.DataField = "Handling"
    Me.Field24.Height = 0.385!
    Me.Field24.Left = 0.08055556!
    Me.Field24.Name = "Field24"
    Me.Field24.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field24.Text = "Handling"
    Me.Field24.Top = 3.375!
    Me.Field24.Width = 7.531944!
    '
    'Text61
    '
    Me.Text61.Height = 0.2083333!
    Me.Text61.HyperLink = Nothing
    Me.Text61.Left = 1.43!
    Me.Text61.Name = "Text61"
    Me.Text61.Style = "color: Black; font-size: 12pt; font-weight: bold; text-align: left"
    Me.Text61.Text = "X"
    Me.Text61.Top = 0.322!
    Me.Text61.Width = 0.1410001!
    '
    'Field26
    '
    Me.Field26.CanGrow = False
    Me.Field26.DataField = "CompanyName"
    Me.Field26.Height = 0.135278!
    Me.Field26.Left = 0.7451389!
    Me.Field26.Name = "Field26"
    Me.Field26.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field26.Text = "CompanyName"
    Me.Field26.Top = 2.584722!
    Me.Field26.Width = 2.795139!
    '
    'Field28
    '
    Me.Field28.CanGrow = False
    Me.Field28.DataField = "ShipDate"
    Me.Field28.Height = 0.1458063!
    Me.Field28.Left = 4.551389!
    Me.Field28.Name = "Field28"
    Me.Field28.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field28.Text = "ShipDate"
    Me.Field28.Top = 3.088194!
    Me.Field28.Width = 1.711806!
    '
    'txtTenderedYes
    '
    Me.txtTenderedYes.Height = 0.2083333!
    Me.txtTenderedYes.HyperLink = Nothing
    Me.txtTenderedYes.Left = 2.487!
    Me.txtTenderedYes.Name = "txtTenderedYes"
    Me.txtTenderedYes.Style = "color: Black; font-size: 12pt; font-weight: bold; text-align: left"
    Me.txtTenderedYes.Text = "X"
    Me.txtTenderedYes.Top = 0.04!
    Me.txtTenderedYes.Width = 0.1409997!
    '
    'txtTenderedNo
    '
    Me.txtTenderedNo.Height = 0.2083333!
    Me.txtTenderedNo.HyperLink = Nothing
    Me.txtTenderedNo.Left = 3.051!
    Me.txtTenderedNo.Name = "txtTenderedNo"
    Me.txtTenderedNo.Style = "color: Black; font-size: 12pt; font-weight: bold; text-align: left"
    Me.txtTenderedNo.Text = "X"
    Me.txtTenderedNo.Top = 0.04!
    Me.txtTenderedNo.Width = 0.1409999!
    '
    'Field31
    '
    Me.Field31.CanGrow = False
    Me.Field31.DataField = "VALUEPER"
    Me.Field31.Height = 0.125!
    Me.Field31.Left = 0.083!
    Me.Field31.Name = "Field31"
    Me.Field31.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field31.Text = "VALUEPER"
    Me.Field31.Top = 1.51!
    Me.Field31.Width = 0.574!
    '
    'Field32
    '
    Me.Field32.CanGrow = False
    Me.Field32.DataField = "PERVALUE"
    Me.Field32.Height = 0.125!
    Me.Field32.Left = 0.8583333!
    Me.Field32.Name = "Field32"
    Me.Field32.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field32.Text = "PERVALUE"
    Me.Field32.Top = 1.510417!
    Me.Field32.Width = 0.5638889!
    '
    'txtCOD
    '
    Me.txtCOD.Height = 0.2083333!
    Me.txtCOD.HyperLink = Nothing
    Me.txtCOD.Left = 4.428277!
    Me.txtCOD.Name = "txtCOD"
    Me.txtCOD.Style = "color: Black; font-size: 12pt; font-weight: bold; text-align: left"
    Me.txtCOD.Text = "X"
    Me.txtCOD.Top = 0.483!
    Me.txtCOD.Width = 0.1416668!
    '
    'txtCODAmt
    '
    Me.txtCODAmt.CanGrow = False
    Me.txtCODAmt.DataField = "CODAMT"
    Me.txtCODAmt.Height = 0.222!
    Me.txtCODAmt.Left = 5.194944!
    Me.txtCODAmt.Name = "txtCODAmt"
    Me.txtCODAmt.Style = "background-color: White; color: Black; font-size: 12pt; text-align: left"
    Me.txtCODAmt.Text = "CODAMT"
    Me.txtCODAmt.Top = 0.4836667!
    Me.txtCODAmt.Width = 0.7760007!
    '
    'txtCollect
    '
    Me.txtCollect.Height = 0.13!
    Me.txtCollect.HyperLink = Nothing
    Me.txtCollect.Left = 6.585001!
    Me.txtCollect.Name = "txtCollect"
    Me.txtCollect.Style = "color: Black; font-size: 8pt; text-align: left"
    Me.txtCollect.Text = "X"
    Me.txtCollect.Top = 0.7550001!
    Me.txtCollect.Width = 0.09000038!
    '
    'txtCODFee
    '
    Me.txtCODFee.CanGrow = False
    Me.txtCODFee.DataField = "CODFEE"
    Me.txtCODFee.Height = 0.1357222!
    Me.txtCODFee.Left = 6.847222!
    Me.txtCODFee.Name = "txtCODFee"
    Me.txtCODFee.Style = "background-color: White; color: Black; font-size: 8pt; text-align: right"
    Me.txtCODFee.Text = "CODFEE"
    Me.txtCODFee.Top = 0.7652778!
    Me.txtCODFee.Width = 0.69!
    '
    'txtTotalCharges
    '
    Me.txtTotalCharges.CanGrow = False
    Me.txtTotalCharges.DataField = "TOTALCHARGE"
    Me.txtTotalCharges.Height = 0.1357781!
    Me.txtTotalCharges.Left = 6.847!
    Me.txtTotalCharges.Name = "txtTotalCharges"
    Me.txtTotalCharges.Style = "background-color: White; color: Black; font-size: 8pt; text-align: right"
    Me.txtTotalCharges.Text = "TOTALCHARGE"
    Me.txtTotalCharges.Top = 1.047!
    Me.txtTotalCharges.Width = 0.69!
    '
    'txtFREIGHTCOLLECT
    '
    Me.txtFREIGHTCOLLECT.Height = 0.1409722!
    Me.txtFREIGHTCOLLECT.HyperLink = Nothing
    Me.txtFREIGHTCOLLECT.Left = 6.907001!
    Me.txtFREIGHTCOLLECT.Name = "txtFREIGHTCOLLECT"
    Me.txtFREIGHTCOLLECT.Style = "color: Black; font-size: 8pt; text-align: left"
    Me.txtFREIGHTCOLLECT.Text = "X"
    Me.txtFREIGHTCOLLECT.Top = 1.521!
    Me.txtFREIGHTCOLLECT.Width = 0.1006944!
    '
    'Field36
    '
    Me.Field36.CanGrow = False
    Me.Field36.DataField = "REMITCOD"
    Me.Field36.Height = 0.156!
    Me.Field36.Left = 4.720425!
    Me.Field36.Name = "Field36"
    Me.Field36.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field36.Text = "REMITCOD"
    Me.Field36.Top = 0.081!
    Me.Field36.Width = 2.880576!
    '
    'Field37
    '
    Me.Field37.CanGrow = False
    Me.Field37.DataField = "SHIPPERPER"
    Me.Field37.Height = 0.145611!
    Me.Field37.Left = 0.7451389!
    Me.Field37.Name = "Field37"
    Me.Field37.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field37.Text = "SHIPPERPER"
    Me.Field37.Top = 2.826389!
    Me.Field37.Width = 2.795139!
    '
    'Field38
    '
    Me.Field38.CanGrow = False
    Me.Field38.DataField = "CARRIERPER"
    Me.Field38.Height = 0.1556111!
    Me.Field38.Left = 4.53125!
    Me.Field38.Name = "Field38"
    Me.Field38.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field38.Text = "CARRIERPER"
    Me.Field38.Top = 2.826389!
    Me.Field38.Width = 2.795139!
    '
    'Field39
    '
    Me.Field39.CanGrow = False
    Me.Field39.DataField = "Carrier"
    Me.Field39.Height = 0.135278!
    Me.Field39.Left = 4.53125!
    Me.Field39.Name = "Field39"
    Me.Field39.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field39.Text = "Carrier"
    Me.Field39.Top = 2.584722!
    Me.Field39.Width = 1.791667!
    '
    'Line14Section6
    '
    Me.Line14Section6.Height = 3.358471!
    Me.Line14Section6.Left = 0.04!
    Me.Line14Section6.LineWeight = 1.0!
    Me.Line14Section6.Name = "Line14Section6"
    Me.Line14Section6.Top = 0!
    Me.Line14Section6.Width = 0!
    Me.Line14Section6.X1 = 0.04!
    Me.Line14Section6.X2 = 0.04!
    Me.Line14Section6.Y1 = 0!
    Me.Line14Section6.Y2 = 3.358471!
    '
    'Line27Section6
    '
    Me.Line27Section6.Height = 3.35236!
    Me.Line27Section6.Left = 7.652778!
    Me.Line27Section6.LineWeight = 1.0!
    Me.Line27Section6.Name = "Line27Section6"
    Me.Line27Section6.Top = 0!
    Me.Line27Section6.Width = 0.0002217293!
    Me.Line27Section6.X1 = 7.653!
    Me.Line27Section6.X2 = 7.652778!
    Me.Line27Section6.Y1 = 0!
    Me.Line27Section6.Y2 = 3.35236!
    '
    'Line26
    '
    Me.Line26.Height = 0!
    Me.Line26.Left = 0.04027778!
    Me.Line26.LineWeight = 2.0!
    Me.Line26.Name = "Line26"
    Me.Line26.Top = 0!
    Me.Line26.Width = 7.6125!
    Me.Line26.X1 = 0.04027778!
    Me.Line26.X2 = 7.652778!
    Me.Line26.Y1 = 0!
    Me.Line26.Y2 = 0!
    '
    'Line28
    '
    Me.Line28.Height = 1.738333!
    Me.Line28.Left = 3.855!
    Me.Line28.LineWeight = 2.0!
    Me.Line28.Name = "Line28"
    Me.Line28.Top = 0!
    Me.Line28.Width = 0!
    Me.Line28.X1 = 3.855!
    Me.Line28.X2 = 3.855!
    Me.Line28.Y1 = 0!
    Me.Line28.Y2 = 1.738333!
    '
    'Line29
    '
    Me.Line29.Height = 0!
    Me.Line29.Left = 0.202!
    Me.Line29.LineWeight = 1.0!
    Me.Line29.Name = "Line29"
    Me.Line29.Top = 1.65!
    Me.Line29.Width = 0.4578888!
    Me.Line29.X1 = 0.202!
    Me.Line29.X2 = 0.6598888!
    Me.Line29.Y1 = 1.65!
    Me.Line29.Y2 = 1.65!
    '
    'Line30
    '
    Me.Line30.Height = 0!
    Me.Line30.Left = 0.8464445!
    Me.Line30.LineWeight = 1.0!
    Me.Line30.Name = "Line30"
    Me.Line30.Top = 1.65!
    Me.Line30.Width = 0.5995555!
    Me.Line30.X1 = 0.8464445!
    Me.Line30.X2 = 1.446!
    Me.Line30.Y1 = 1.65!
    Me.Line30.Y2 = 1.65!
    '
    'Line31
    '
    Me.Line31.Height = 2.801418E-05!
    Me.Line31.Left = 1.924!
    Me.Line31.LineWeight = 1.0!
    Me.Line31.Name = "Line31"
    Me.Line31.Top = 1.634!
    Me.Line31.Width = 1.829333!
    Me.Line31.X1 = 1.924!
    Me.Line31.X2 = 3.753333!
    Me.Line31.Y1 = 1.634!
    Me.Line31.Y2 = 1.634028!
    '
    'Line32
    '
    Me.Line32.Height = 0!
    Me.Line32.Left = 0.05!
    Me.Line32.LineWeight = 1.0!
    Me.Line32.Name = "Line32"
    Me.Line32.Top = 0.55!
    Me.Line32.Width = 3.804167!
    Me.Line32.X1 = 0.05!
    Me.Line32.X2 = 3.854167!
    Me.Line32.Y1 = 0.55!
    Me.Line32.Y2 = 0.55!
    '
    'Line33
    '
    Me.Line33.Height = 1.188333!
    Me.Line33.Left = 1.49!
    Me.Line33.LineWeight = 1.0!
    Me.Line33.Name = "Line33"
    Me.Line33.Top = 0.553!
    Me.Line33.Width = 0!
    Me.Line33.X1 = 1.49!
    Me.Line33.X2 = 1.49!
    Me.Line33.Y1 = 0.553!
    Me.Line33.Y2 = 1.741333!
    '
    'Line34
    '
    Me.Line34.Height = 0!
    Me.Line34.Left = 3.854!
    Me.Line34.LineWeight = 2.0!
    Me.Line34.Name = "Line34"
    Me.Line34.Top = 0.4!
    Me.Line34.Width = 3.798333!
    Me.Line34.X1 = 3.854!
    Me.Line34.X2 = 7.652333!
    Me.Line34.Y1 = 0.4!
    Me.Line34.Y2 = 0.4!
    '
    'Line35
    '
    Me.Line35.Height = 1.325!
    Me.Line35.Left = 6.042!
    Me.Line35.LineWeight = 1.0!
    Me.Line35.Name = "Line35"
    Me.Line35.Top = 0.4!
    Me.Line35.Width = 0!
    Me.Line35.X1 = 6.042!
    Me.Line35.X2 = 6.042!
    Me.Line35.Y1 = 0.4!
    Me.Line35.Y2 = 1.725!
    '
    'Line36
    '
    Me.Line36.Height = 0!
    Me.Line36.Left = 3.854!
    Me.Line36.LineWeight = 1.0!
    Me.Line36.Name = "Line36"
    Me.Line36.Top = 0.79!
    Me.Line36.Width = 2.186666!
    Me.Line36.X1 = 3.854!
    Me.Line36.X2 = 6.040666!
    Me.Line36.Y1 = 0.79!
    Me.Line36.Y2 = 0.79!
    '
    'Line37
    '
    Me.Line37.Height = 0!
    Me.Line37.Left = 0.06!
    Me.Line37.LineWeight = 2.0!
    Me.Line37.Name = "Line37"
    Me.Line37.Top = 1.729!
    Me.Line37.Width = 7.593!
    Me.Line37.X1 = 0.06!
    Me.Line37.X2 = 7.653!
    Me.Line37.Y1 = 1.729!
    Me.Line37.Y2 = 1.729!
    '
    'Line38
    '
    Me.Line38.Height = 0!
    Me.Line38.Left = 6.041667!
    Me.Line38.LineWeight = 1.0!
    Me.Line38.Name = "Line38"
    Me.Line38.Top = 0.9333333!
    Me.Line38.Width = 1.608333!
    Me.Line38.X1 = 6.041667!
    Me.Line38.X2 = 7.65!
    Me.Line38.Y1 = 0.9333333!
    Me.Line38.Y2 = 0.9333333!
    '
    'Line25
    '
    Me.Line25.Height = 0!
    Me.Line25.Left = 6.041667!
    Me.Line25.LineWeight = 1.0!
    Me.Line25.Name = "Line25"
    Me.Line25.Top = 1.248611!
    Me.Line25.Width = 1.608333!
    Me.Line25.X1 = 6.041667!
    Me.Line25.X2 = 7.65!
    Me.Line25.Y1 = 1.248611!
    Me.Line25.Y2 = 1.248611!
    '
    'Line41
    '
    Me.Line41.Height = 0!
    Me.Line41.Left = 0.04027778!
    Me.Line41.LineWeight = 2.0!
    Me.Line41.Name = "Line41"
    Me.Line41.Top = 2.504167!
    Me.Line41.Width = 7.612722!
    Me.Line41.X1 = 0.04027778!
    Me.Line41.X2 = 7.653!
    Me.Line41.Y1 = 2.504167!
    Me.Line41.Y2 = 2.504167!
    '
    'Line39
    '
    Me.Line39.Height = 0.8416669!
    Me.Line39.Left = 3.816667!
    Me.Line39.LineWeight = 2.0!
    Me.Line39.Name = "Line39"
    Me.Line39.Top = 2.508333!
    Me.Line39.Width = 0!
    Me.Line39.X1 = 3.816667!
    Me.Line39.X2 = 3.816667!
    Me.Line39.Y1 = 2.508333!
    Me.Line39.Y2 = 3.35!
    '
    'Line42
    '
    Me.Line42.Height = 0!
    Me.Line42.Left = 0.04!
    Me.Line42.LineWeight = 2.0!
    Me.Line42.Name = "Line42"
    Me.Line42.Top = 3.35!
    Me.Line42.Width = 7.613!
    Me.Line42.X1 = 0.04!
    Me.Line42.X2 = 7.653!
    Me.Line42.Y1 = 3.35!
    Me.Line42.Y2 = 3.35!
    '
    'Line40
    '
    Me.Line40.Height = 0!
    Me.Line40.Left = 0.1166667!
    Me.Line40.LineWeight = 1.0!
    Me.Line40.Name = "Line40"
    Me.Line40.Top = 2.733333!
    Me.Line40.Width = 3.633333!
    Me.Line40.X1 = 0.1166667!
    Me.Line40.X2 = 3.75!
    Me.Line40.Y1 = 2.733333!
    Me.Line40.Y2 = 2.733333!
    '
    'Line43
    '
    Me.Line43.Height = 0!
    Me.Line43.Left = 0.1208333!
    Me.Line43.LineWeight = 1.0!
    Me.Line43.Name = "Line43"
    Me.Line43.Top = 3.027778!
    Me.Line43.Width = 3.633334!
    Me.Line43.X1 = 0.1208333!
    Me.Line43.X2 = 3.754167!
    Me.Line43.Y1 = 3.027778!
    Me.Line43.Y2 = 3.027778!
    '
    'Line44
    '
    Me.Line44.Height = 0!
    Me.Line44.Left = 3.906945!
    Me.Line44.LineWeight = 1.0!
    Me.Line44.Name = "Line44"
    Me.Line44.Top = 2.745833!
    Me.Line44.Width = 3.633333!
    Me.Line44.X1 = 3.906945!
    Me.Line44.X2 = 7.540278!
    Me.Line44.Y1 = 2.745833!
    Me.Line44.Y2 = 2.745833!
    '
    'Line45
    '
    Me.Line45.Height = 0!
    Me.Line45.Left = 3.906945!
    Me.Line45.LineWeight = 1.0!
    Me.Line45.Name = "Line45"
    Me.Line45.Top = 2.9875!
    Me.Line45.Width = 3.633333!
    Me.Line45.X1 = 3.906945!
    Me.Line45.X2 = 7.540278!
    Me.Line45.Y1 = 2.9875!
    Me.Line45.Y2 = 2.9875!
    '
    'txtEmployeeID
    '
    Me.txtEmployeeID.DataField = "EmployeeID"
    Me.txtEmployeeID.Height = 0.125!
    Me.txtEmployeeID.Left = 2.498!
    Me.txtEmployeeID.Name = "txtEmployeeID"
    Me.txtEmployeeID.Text = "txtEmployeeID"
    Me.txtEmployeeID.Top = 1.41!
    Me.txtEmployeeID.Visible = False
    Me.txtEmployeeID.Width = 0.8125!
    '
    'grpHeaderOverPackID
    '
    Me.grpHeaderOverPackID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line13Section11, Me.Line17Section11, Me.Line18Section11, Me.Line19Section11, Me.Line20Section11, Me.Line21Section11, Me.Line14Section11, Me.Line27Section11, Me.Line23Section11})
    Me.grpHeaderOverPackID.DataField = "OverPackID"
    Me.grpHeaderOverPackID.Height = 0!
    Me.grpHeaderOverPackID.KeepTogether = True
    Me.grpHeaderOverPackID.Name = "grpHeaderOverPackID"
    '
    'Line13Section11
    '
    Me.Line13Section11.Height = 0!
    Me.Line13Section11.Left = 2.497222!
    Me.Line13Section11.LineWeight = 1.0!
    Me.Line13Section11.Name = "Line13Section11"
    Me.Line13Section11.Top = 0!
    Me.Line13Section11.Width = 0!
    Me.Line13Section11.X1 = 2.497222!
    Me.Line13Section11.X2 = 2.497222!
    Me.Line13Section11.Y1 = 0!
    Me.Line13Section11.Y2 = 0!
    '
    'Line17Section11
    '
    Me.Line17Section11.Height = 0!
    Me.Line17Section11.Left = 2.694444!
    Me.Line17Section11.LineWeight = 1.0!
    Me.Line17Section11.Name = "Line17Section11"
    Me.Line17Section11.Top = 0!
    Me.Line17Section11.Width = 0!
    Me.Line17Section11.X1 = 2.694444!
    Me.Line17Section11.X2 = 2.694444!
    Me.Line17Section11.Y1 = 0!
    Me.Line17Section11.Y2 = 0!
    '
    'Line18Section11
    '
    Me.Line18Section11.Height = 0!
    Me.Line18Section11.Left = 5.759722!
    Me.Line18Section11.LineWeight = 1.0!
    Me.Line18Section11.Name = "Line18Section11"
    Me.Line18Section11.Top = 0!
    Me.Line18Section11.Width = 0!
    Me.Line18Section11.X1 = 5.759722!
    Me.Line18Section11.X2 = 5.759722!
    Me.Line18Section11.Y1 = 0!
    Me.Line18Section11.Y2 = 0!
    '
    'Line19Section11
    '
    Me.Line19Section11.Height = 0!
    Me.Line19Section11.Left = 6.283333!
    Me.Line19Section11.LineWeight = 1.0!
    Me.Line19Section11.Name = "Line19Section11"
    Me.Line19Section11.Top = 0!
    Me.Line19Section11.Width = 0!
    Me.Line19Section11.X1 = 6.283333!
    Me.Line19Section11.X2 = 6.283333!
    Me.Line19Section11.Y1 = 0!
    Me.Line19Section11.Y2 = 0!
    '
    'Line20Section11
    '
    Me.Line20Section11.Height = 0!
    Me.Line20Section11.Left = 6.766667!
    Me.Line20Section11.LineWeight = 1.0!
    Me.Line20Section11.Name = "Line20Section11"
    Me.Line20Section11.Top = 0!
    Me.Line20Section11.Width = 0!
    Me.Line20Section11.X1 = 6.766667!
    Me.Line20Section11.X2 = 6.766667!
    Me.Line20Section11.Y1 = 0!
    Me.Line20Section11.Y2 = 0!
    '
    'Line21Section11
    '
    Me.Line21Section11.Height = 0!
    Me.Line21Section11.Left = 7.189583!
    Me.Line21Section11.LineWeight = 1.0!
    Me.Line21Section11.Name = "Line21Section11"
    Me.Line21Section11.Top = 0!
    Me.Line21Section11.Width = 0!
    Me.Line21Section11.X1 = 7.189583!
    Me.Line21Section11.X2 = 7.189583!
    Me.Line21Section11.Y1 = 0!
    Me.Line21Section11.Y2 = 0!
    '
    'Line14Section11
    '
    Me.Line14Section11.Height = 0!
    Me.Line14Section11.Left = 0.04027778!
    Me.Line14Section11.LineWeight = 1.0!
    Me.Line14Section11.Name = "Line14Section11"
    Me.Line14Section11.Top = 0!
    Me.Line14Section11.Width = 0!
    Me.Line14Section11.X1 = 0.04027778!
    Me.Line14Section11.X2 = 0.04027778!
    Me.Line14Section11.Y1 = 0!
    Me.Line14Section11.Y2 = 0!
    '
    'Line27Section11
    '
    Me.Line27Section11.Height = 0!
    Me.Line27Section11.Left = 7.652778!
    Me.Line27Section11.LineWeight = 1.0!
    Me.Line27Section11.Name = "Line27Section11"
    Me.Line27Section11.Top = 0!
    Me.Line27Section11.Width = 0!
    Me.Line27Section11.X1 = 7.652778!
    Me.Line27Section11.X2 = 7.652778!
    Me.Line27Section11.Y1 = 0!
    Me.Line27Section11.Y2 = 0!
    '
    'Line23Section11
    '
    Me.Line23Section11.Height = 0!
    Me.Line23Section11.Left = 0.4027778!
    Me.Line23Section11.LineWeight = 1.0!
    Me.Line23Section11.Name = "Line23Section11"
    Me.Line23Section11.Top = 0!
    Me.Line23Section11.Width = 0!
    Me.Line23Section11.X1 = 0.4027778!
    Me.Line23Section11.X2 = 0.4027778!
    Me.Line23Section11.Y1 = 0!
    Me.Line23Section11.Y2 = 0!
    '
    'grpFooterOverPackID
    '
    Me.grpFooterOverPackID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtNumOverPacks2, Me.Line13Section12, Me.Line17Section12, Me.Line18Section12, Me.Line19Section12, Me.Line20Section12, Me.Line21Section12, Me.Line27Section12, Me.Line23Section12, Me.Line47})
    Me.grpFooterOverPackID.Height = 0.17!
    Me.grpFooterOverPackID.KeepTogether = True
    Me.grpFooterOverPackID.Name = "grpFooterOverPackID"
    '
    'txtNumOverPacks2
    '
    Me.txtNumOverPacks2.CanGrow = False
    Me.txtNumOverPacks2.DataField = "NumOverPacks"
    Me.txtNumOverPacks2.Height = 0.135!
    Me.txtNumOverPacks2.Left = 0.4631944!
    Me.txtNumOverPacks2.Name = "txtNumOverPacks2"
    Me.txtNumOverPacks2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtNumOverPacks2.Text = "NumOverPacks"
    Me.txtNumOverPacks2.Top = 0!
    Me.txtNumOverPacks2.Width = 1.389583!
    '
    'Line13Section12
    '
    Me.Line13Section12.AnchorBottom = True
    Me.Line13Section12.Height = 0.1611111!
    Me.Line13Section12.Left = 2.497222!
    Me.Line13Section12.LineWeight = 1.0!
    Me.Line13Section12.Name = "Line13Section12"
    Me.Line13Section12.Top = 0!
    Me.Line13Section12.Width = 0!
    Me.Line13Section12.X1 = 2.497222!
    Me.Line13Section12.X2 = 2.497222!
    Me.Line13Section12.Y1 = 0!
    Me.Line13Section12.Y2 = 0.1611111!
    '
    'Line17Section12
    '
    Me.Line17Section12.AnchorBottom = True
    Me.Line17Section12.Height = 0.1611111!
    Me.Line17Section12.Left = 2.694444!
    Me.Line17Section12.LineWeight = 1.0!
    Me.Line17Section12.Name = "Line17Section12"
    Me.Line17Section12.Top = 0!
    Me.Line17Section12.Width = 0!
    Me.Line17Section12.X1 = 2.694444!
    Me.Line17Section12.X2 = 2.694444!
    Me.Line17Section12.Y1 = 0!
    Me.Line17Section12.Y2 = 0.1611111!
    '
    'Line18Section12
    '
    Me.Line18Section12.AnchorBottom = True
    Me.Line18Section12.Height = 0.1611111!
    Me.Line18Section12.Left = 5.759722!
    Me.Line18Section12.LineWeight = 1.0!
    Me.Line18Section12.Name = "Line18Section12"
    Me.Line18Section12.Top = 0!
    Me.Line18Section12.Width = 0!
    Me.Line18Section12.X1 = 5.759722!
    Me.Line18Section12.X2 = 5.759722!
    Me.Line18Section12.Y1 = 0!
    Me.Line18Section12.Y2 = 0.1611111!
    '
    'Line19Section12
    '
    Me.Line19Section12.AnchorBottom = True
    Me.Line19Section12.Height = 0.1611111!
    Me.Line19Section12.Left = 6.283333!
    Me.Line19Section12.LineWeight = 1.0!
    Me.Line19Section12.Name = "Line19Section12"
    Me.Line19Section12.Top = 0!
    Me.Line19Section12.Width = 0!
    Me.Line19Section12.X1 = 6.283333!
    Me.Line19Section12.X2 = 6.283333!
    Me.Line19Section12.Y1 = 0!
    Me.Line19Section12.Y2 = 0.1611111!
    '
    'Line20Section12
    '
    Me.Line20Section12.AnchorBottom = True
    Me.Line20Section12.Height = 0.1611111!
    Me.Line20Section12.Left = 6.766667!
    Me.Line20Section12.LineWeight = 1.0!
    Me.Line20Section12.Name = "Line20Section12"
    Me.Line20Section12.Top = 0!
    Me.Line20Section12.Width = 0!
    Me.Line20Section12.X1 = 6.766667!
    Me.Line20Section12.X2 = 6.766667!
    Me.Line20Section12.Y1 = 0!
    Me.Line20Section12.Y2 = 0.1611111!
    '
    'Line21Section12
    '
    Me.Line21Section12.AnchorBottom = True
    Me.Line21Section12.Height = 0.1611111!
    Me.Line21Section12.Left = 7.189583!
    Me.Line21Section12.LineWeight = 1.0!
    Me.Line21Section12.Name = "Line21Section12"
    Me.Line21Section12.Top = 0!
    Me.Line21Section12.Width = 0!
    Me.Line21Section12.X1 = 7.189583!
    Me.Line21Section12.X2 = 7.189583!
    Me.Line21Section12.Y1 = 0!
    Me.Line21Section12.Y2 = 0.1611111!
    '
    'Line27Section12
    '
    Me.Line27Section12.AnchorBottom = True
    Me.Line27Section12.Height = 0.1611111!
    Me.Line27Section12.Left = 7.652778!
    Me.Line27Section12.LineWeight = 1.0!
    Me.Line27Section12.Name = "Line27Section12"
    Me.Line27Section12.Top = 0!
    Me.Line27Section12.Width = 0!
    Me.Line27Section12.X1 = 7.652778!
    Me.Line27Section12.X2 = 7.652778!
    Me.Line27Section12.Y1 = 0!
    Me.Line27Section12.Y2 = 0.1611111!
    '
    'Line23Section12
    '
    Me.Line23Section12.AnchorBottom = True
    Me.Line23Section12.Height = 0.1611111!
    Me.Line23Section12.Left = 0.4027778!
    Me.Line23Section12.LineWeight = 1.0!
    Me.Line23Section12.Name = "Line23Section12"
    Me.Line23Section12.Top = 0!
    Me.Line23Section12.Width = 0!
    Me.Line23Section12.X1 = 0.4027778!
    Me.Line23Section12.X2 = 0.4027778!
    Me.Line23Section12.Y1 = 0!
    Me.Line23Section12.Y2 = 0.1611111!
    '
    'Line47
    '
    Me.Line47.AnchorBottom = True
    Me.Line47.Height = 0!
    Me.Line47.Left = 0.04027778!
    Me.Line47.LineWeight = 1.0!
    Me.Line47.Name = "Line47"
    Me.Line47.Top = 0.1611111!
    Me.Line47.Width = 7.6125!
    Me.Line47.X1 = 0.04027778!
    Me.Line47.X2 = 7.652778!
    Me.Line47.Y1 = 0.1611111!
    Me.Line47.Y2 = 0.1611111!
    '
    'grpHeaderPackageID
    '
    Me.grpHeaderPackageID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line13Section8, Me.Line17Section8, Me.Line18Section8, Me.Line19Section8, Me.Line20Section8, Me.Line21Section8, Me.Line14Section8, Me.Line27Section8, Me.Line23Section8})
    Me.grpHeaderPackageID.DataField = "PackageID"
    Me.grpHeaderPackageID.Height = 0!
    Me.grpHeaderPackageID.KeepTogether = True
    Me.grpHeaderPackageID.Name = "grpHeaderPackageID"
    '
    'Line13Section8
    '
    Me.Line13Section8.Height = 0!
    Me.Line13Section8.Left = 2.497222!
    Me.Line13Section8.LineWeight = 1.0!
    Me.Line13Section8.Name = "Line13Section8"
    Me.Line13Section8.Top = 0!
    Me.Line13Section8.Width = 0!
    Me.Line13Section8.X1 = 2.497222!
    Me.Line13Section8.X2 = 2.497222!
    Me.Line13Section8.Y1 = 0!
    Me.Line13Section8.Y2 = 0!
    '
    'Line17Section8
    '
    Me.Line17Section8.Height = 0!
    Me.Line17Section8.Left = 2.694444!
    Me.Line17Section8.LineWeight = 1.0!
    Me.Line17Section8.Name = "Line17Section8"
    Me.Line17Section8.Top = 0!
    Me.Line17Section8.Width = 0!
    Me.Line17Section8.X1 = 2.694444!
    Me.Line17Section8.X2 = 2.694444!
    Me.Line17Section8.Y1 = 0!
    Me.Line17Section8.Y2 = 0!
    '
    'Line18Section8
    '
    Me.Line18Section8.Height = 0!
    Me.Line18Section8.Left = 5.759722!
    Me.Line18Section8.LineWeight = 1.0!
    Me.Line18Section8.Name = "Line18Section8"
    Me.Line18Section8.Top = 0!
    Me.Line18Section8.Width = 0!
    Me.Line18Section8.X1 = 5.759722!
    Me.Line18Section8.X2 = 5.759722!
    Me.Line18Section8.Y1 = 0!
    Me.Line18Section8.Y2 = 0!
    '
    'Line19Section8
    '
    Me.Line19Section8.Height = 0!
    Me.Line19Section8.Left = 6.283333!
    Me.Line19Section8.LineWeight = 1.0!
    Me.Line19Section8.Name = "Line19Section8"
    Me.Line19Section8.Top = 0!
    Me.Line19Section8.Width = 0!
    Me.Line19Section8.X1 = 6.283333!
    Me.Line19Section8.X2 = 6.283333!
    Me.Line19Section8.Y1 = 0!
    Me.Line19Section8.Y2 = 0!
    '
    'Line20Section8
    '
    Me.Line20Section8.Height = 0!
    Me.Line20Section8.Left = 6.766667!
    Me.Line20Section8.LineWeight = 1.0!
    Me.Line20Section8.Name = "Line20Section8"
    Me.Line20Section8.Top = 0!
    Me.Line20Section8.Width = 0!
    Me.Line20Section8.X1 = 6.766667!
    Me.Line20Section8.X2 = 6.766667!
    Me.Line20Section8.Y1 = 0!
    Me.Line20Section8.Y2 = 0!
    '
    'Line21Section8
    '
    Me.Line21Section8.Height = 0!
    Me.Line21Section8.Left = 7.189583!
    Me.Line21Section8.LineWeight = 1.0!
    Me.Line21Section8.Name = "Line21Section8"
    Me.Line21Section8.Top = 0!
    Me.Line21Section8.Width = 0!
    Me.Line21Section8.X1 = 7.189583!
    Me.Line21Section8.X2 = 7.189583!
    Me.Line21Section8.Y1 = 0!
    Me.Line21Section8.Y2 = 0!
    '
    'Line14Section8
    '
    Me.Line14Section8.Height = 0!
    Me.Line14Section8.Left = 0.04027778!
    Me.Line14Section8.LineWeight = 1.0!
    Me.Line14Section8.Name = "Line14Section8"
    Me.Line14Section8.Top = 0!
    Me.Line14Section8.Width = 0!
    Me.Line14Section8.X1 = 0.04027778!
    Me.Line14Section8.X2 = 0.04027778!
    Me.Line14Section8.Y1 = 0!
    Me.Line14Section8.Y2 = 0!
    '
    'Line27Section8
    '
    Me.Line27Section8.Height = 0!
    Me.Line27Section8.Left = 7.652778!
    Me.Line27Section8.LineWeight = 1.0!
    Me.Line27Section8.Name = "Line27Section8"
    Me.Line27Section8.Top = 0!
    Me.Line27Section8.Width = 0!
    Me.Line27Section8.X1 = 7.652778!
    Me.Line27Section8.X2 = 7.652778!
    Me.Line27Section8.Y1 = 0!
    Me.Line27Section8.Y2 = 0!
    '
    'Line23Section8
    '
    Me.Line23Section8.Height = 0!
    Me.Line23Section8.Left = 0.4027778!
    Me.Line23Section8.LineWeight = 1.0!
    Me.Line23Section8.Name = "Line23Section8"
    Me.Line23Section8.Top = 0!
    Me.Line23Section8.Width = 0!
    Me.Line23Section8.X1 = 0.4027778!
    Me.Line23Section8.X2 = 0.4027778!
    Me.Line23Section8.Y1 = 0!
    Me.Line23Section8.Y2 = 0!
    '
    'grpFooterPackageID
    '
    Me.grpFooterPackageID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line24, Me.txtOverPackID, Me.txtNumOverPacksPackageID, Me.txtPackageQtyPackageID, Me.txtWeightPackageID, Me.txtWeightTypePackageID})
    Me.grpFooterPackageID.Height = 0.01!
    Me.grpFooterPackageID.KeepTogether = True
    Me.grpFooterPackageID.Name = "grpFooterPackageID"
    '
    'Line24
    '
    Me.Line24.Height = 0!
    Me.Line24.Left = 0.04!
    Me.Line24.LineWeight = 1.0!
    Me.Line24.Name = "Line24"
    Me.Line24.Top = 0!
    Me.Line24.Width = 7.612501!
    Me.Line24.X1 = 0.04!
    Me.Line24.X2 = 7.652501!
    Me.Line24.Y1 = 0!
    Me.Line24.Y2 = 0!
    '
    'txtOverPackID
    '
    Me.txtOverPackID.DataField = "OverPackID"
    Me.txtOverPackID.Height = 0.172!
    Me.txtOverPackID.Left = 0!
    Me.txtOverPackID.Name = "txtOverPackID"
    Me.txtOverPackID.Text = "OverPackID"
    Me.txtOverPackID.Top = 0.083!
    Me.txtOverPackID.Visible = False
    Me.txtOverPackID.Width = 1.033!
    '
    'txtNumOverPacksPackageID
    '
    Me.txtNumOverPacksPackageID.DataField = "NumOverPacks"
    Me.txtNumOverPacksPackageID.Height = 0.172!
    Me.txtNumOverPacksPackageID.Left = 0!
    Me.txtNumOverPacksPackageID.Name = "txtNumOverPacksPackageID"
    Me.txtNumOverPacksPackageID.Text = "NumOverPacks"
    Me.txtNumOverPacksPackageID.Top = 0.083!
    Me.txtNumOverPacksPackageID.Visible = False
    Me.txtNumOverPacksPackageID.Width = 1.033!
    '
    'txtPackageQtyPackageID
    '
    Me.txtPackageQtyPackageID.CanGrow = False
    Me.txtPackageQtyPackageID.DataField = "PackageQTY"
    Me.txtPackageQtyPackageID.Height = 0.1415834!
    Me.txtPackageQtyPackageID.Left = 1.125!
    Me.txtPackageQtyPackageID.Name = "txtPackageQtyPackageID"
    Me.txtPackageQtyPackageID.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtPackageQtyPackageID.Text = "PackageQTY"
    Me.txtPackageQtyPackageID.Top = 0.083!
    Me.txtPackageQtyPackageID.Visible = False
    Me.txtPackageQtyPackageID.Width = 0.2416667!
    '
    'txtWeightPackageID
    '
    Me.txtWeightPackageID.DataField = "Weight"
    Me.txtWeightPackageID.Height = 0.172!
    Me.txtWeightPackageID.Left = 0.021!
    Me.txtWeightPackageID.Name = "txtWeightPackageID"
    Me.txtWeightPackageID.Text = "Weight"
    Me.txtWeightPackageID.Top = 0.083!
    Me.txtWeightPackageID.Visible = False
    Me.txtWeightPackageID.Width = 1.033!
    '
    'txtWeightTypePackageID
    '
    Me.txtWeightTypePackageID.DataField = "WeightType"
    Me.txtWeightTypePackageID.Height = 0.172!
    Me.txtWeightTypePackageID.Left = 0!
    Me.txtWeightTypePackageID.Name = "txtWeightTypePackageID"
    Me.txtWeightTypePackageID.Text = "WeightType"
    Me.txtWeightTypePackageID.Top = 0.07!
    Me.txtWeightTypePackageID.Visible = False
    Me.txtWeightTypePackageID.Width = 1.033!
    '
    'Field23
    '
    Me.Field23.DataField = "OverPackType"
    Me.Field23.Height = 0.141!
    Me.Field23.Left = 0.444!
    Me.Field23.Name = "Field23"
    Me.Field23.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.Field23.Text = "OverPackType"
    Me.Field23.Top = 0!
    Me.Field23.Width = 1.99375!
    '
    'txtPackageWeightlbs2
    '
    Me.txtPackageWeightlbs2.Height = 0.125!
    Me.txtPackageWeightlbs2.Left = 6.324555!
    Me.txtPackageWeightlbs2.Name = "txtPackageWeightlbs2"
    Me.txtPackageWeightlbs2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtPackageWeightlbs2.Text = "PackageWeightlbs"
    Me.txtPackageWeightlbs2.Top = 0!
    Me.txtPackageWeightlbs2.Width = 0.4430556!
    '
    'Line13Section9Section7
    '
    Me.Line13Section9Section7.AnchorBottom = True
    Me.Line13Section9Section7.Height = 0.1354167!
    Me.Line13Section9Section7.Left = 2.498166!
    Me.Line13Section9Section7.LineWeight = 1.0!
    Me.Line13Section9Section7.Name = "Line13Section9Section7"
    Me.Line13Section9Section7.Top = 0!
    Me.Line13Section9Section7.Width = 0!
    Me.Line13Section9Section7.X1 = 2.498166!
    Me.Line13Section9Section7.X2 = 2.498166!
    Me.Line13Section9Section7.Y1 = 0!
    Me.Line13Section9Section7.Y2 = 0.1354167!
    '
    'Line17Section9Section7
    '
    Me.Line17Section9Section7.AnchorBottom = True
    Me.Line17Section9Section7.Height = 0.1354167!
    Me.Line17Section9Section7.Left = 2.695388!
    Me.Line17Section9Section7.LineWeight = 1.0!
    Me.Line17Section9Section7.Name = "Line17Section9Section7"
    Me.Line17Section9Section7.Top = 0!
    Me.Line17Section9Section7.Width = 0!
    Me.Line17Section9Section7.X1 = 2.695388!
    Me.Line17Section9Section7.X2 = 2.695388!
    Me.Line17Section9Section7.Y1 = 0!
    Me.Line17Section9Section7.Y2 = 0.1354167!
    '
    'Line18Section9Section7
    '
    Me.Line18Section9Section7.AnchorBottom = True
    Me.Line18Section9Section7.Height = 0.1354167!
    Me.Line18Section9Section7.Left = 5.760666!
    Me.Line18Section9Section7.LineWeight = 1.0!
    Me.Line18Section9Section7.Name = "Line18Section9Section7"
    Me.Line18Section9Section7.Top = 0!
    Me.Line18Section9Section7.Width = 0!
    Me.Line18Section9Section7.X1 = 5.760666!
    Me.Line18Section9Section7.X2 = 5.760666!
    Me.Line18Section9Section7.Y1 = 0!
    Me.Line18Section9Section7.Y2 = 0.1354167!
    '
    'Line19Section9Section7
    '
    Me.Line19Section9Section7.AnchorBottom = True
    Me.Line19Section9Section7.Height = 0.1354167!
    Me.Line19Section9Section7.Left = 6.284277!
    Me.Line19Section9Section7.LineWeight = 1.0!
    Me.Line19Section9Section7.Name = "Line19Section9Section7"
    Me.Line19Section9Section7.Top = 0!
    Me.Line19Section9Section7.Width = 0!
    Me.Line19Section9Section7.X1 = 6.284277!
    Me.Line19Section9Section7.X2 = 6.284277!
    Me.Line19Section9Section7.Y1 = 0!
    Me.Line19Section9Section7.Y2 = 0.1354167!
    '
    'Line20Section9Section7
    '
    Me.Line20Section9Section7.AnchorBottom = True
    Me.Line20Section9Section7.Height = 0.1354167!
    Me.Line20Section9Section7.Left = 6.767611!
    Me.Line20Section9Section7.LineWeight = 1.0!
    Me.Line20Section9Section7.Name = "Line20Section9Section7"
    Me.Line20Section9Section7.Top = 0!
    Me.Line20Section9Section7.Width = 0!
    Me.Line20Section9Section7.X1 = 6.767611!
    Me.Line20Section9Section7.X2 = 6.767611!
    Me.Line20Section9Section7.Y1 = 0!
    Me.Line20Section9Section7.Y2 = 0.1354167!
    '
    'Line21Section9Section7
    '
    Me.Line21Section9Section7.AnchorBottom = True
    Me.Line21Section9Section7.Height = 0.1354167!
    Me.Line21Section9Section7.Left = 7.190527!
    Me.Line21Section9Section7.LineWeight = 1.0!
    Me.Line21Section9Section7.Name = "Line21Section9Section7"
    Me.Line21Section9Section7.Top = 0!
    Me.Line21Section9Section7.Width = 0!
    Me.Line21Section9Section7.X1 = 7.190527!
    Me.Line21Section9Section7.X2 = 7.190527!
    Me.Line21Section9Section7.Y1 = 0!
    Me.Line21Section9Section7.Y2 = 0.1354167!
    '
    'Line27Section9Section7
    '
    Me.Line27Section9Section7.AnchorBottom = True
    Me.Line27Section9Section7.Height = 0.1354167!
    Me.Line27Section9Section7.Left = 7.653722!
    Me.Line27Section9Section7.LineWeight = 1.0!
    Me.Line27Section9Section7.Name = "Line27Section9Section7"
    Me.Line27Section9Section7.Top = 0!
    Me.Line27Section9Section7.Width = 0!
    Me.Line27Section9Section7.X1 = 7.653722!
    Me.Line27Section9Section7.X2 = 7.653722!
    Me.Line27Section9Section7.Y1 = 0!
    Me.Line27Section9Section7.Y2 = 0.1354167!
    '
    'Line23Section9Section7
    '
    Me.Line23Section9Section7.AnchorBottom = True
    Me.Line23Section9Section7.Height = 0.1354167!
    Me.Line23Section9Section7.Left = 0.4037222!
    Me.Line23Section9Section7.LineWeight = 1.0!
    Me.Line23Section9Section7.Name = "Line23Section9Section7"
    Me.Line23Section9Section7.Top = 0!
    Me.Line23Section9Section7.Width = 0!
    Me.Line23Section9Section7.X1 = 0.4037222!
    Me.Line23Section9Section7.X2 = 0.4037222!
    Me.Line23Section9Section7.Y1 = 0!
    Me.Line23Section9Section7.Y2 = 0.1354167!
    '
    'txtShipmentCount2
    '
    Me.txtShipmentCount2.DataField = "ShipmentCount"
    Me.txtShipmentCount2.Height = 0.172!
    Me.txtShipmentCount2.Left = 0.021!
    Me.txtShipmentCount2.Name = "txtShipmentCount2"
    Me.txtShipmentCount2.Text = "ShipmentCount"
    Me.txtShipmentCount2.Top = 0.187!
    Me.txtShipmentCount2.Visible = False
    Me.txtShipmentCount2.Width = 1.033!
    '
    'grpHeaderOverpackType
    '
    Me.grpHeaderOverpackType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtShipmentCount3})
    Me.grpHeaderOverpackType.DataField = "PackageID"
    Me.grpHeaderOverpackType.Height = 0!
    Me.grpHeaderOverpackType.Name = "grpHeaderOverpackType"
    '
    'txtShipmentCount3
    '
    Me.txtShipmentCount3.DataField = "ShipmentCount"
    Me.txtShipmentCount3.Height = 0.172!
    Me.txtShipmentCount3.Left = 0!
    Me.txtShipmentCount3.Name = "txtShipmentCount3"
    Me.txtShipmentCount3.Text = "ShipmentCount"
    Me.txtShipmentCount3.Top = 0!
    Me.txtShipmentCount3.Visible = False
    Me.txtShipmentCount3.Width = 1.033!
    '
    'grpFooterOverPackType
    '
    Me.grpFooterOverPackType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtShipmentCount2, Me.Field23, Me.txtPackageWeightlbs2, Me.Line13Section9Section7, Me.Line17Section9Section7, Me.Line18Section9Section7, Me.Line19Section9Section7, Me.Line20Section9Section7, Me.Line21Section9Section7, Me.Line27Section9Section7, Me.Line23Section9Section7})
    Me.grpFooterOverPackType.Height = 0.1666666!
    Me.grpFooterOverPackType.Name = "grpFooterOverPackType"
    '
    'ReportHeader1
    '
    Me.ReportHeader1.Height = 0!
    Me.ReportHeader1.Name = "ReportHeader1"
    '
    'ReportFooter1
    '
    Me.ReportFooter1.CanShrink = True
    Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.txtTotalWeight, Me.lblPalletWeight, Me.txtPalletWeight, Me.txtGrossWeight, Me.lblGrossWeight, Me.Line15})
    Me.ReportFooter1.Height = 0.5791528!
    Me.ReportFooter1.KeepTogether = True
    Me.ReportFooter1.Name = "ReportFooter1"
    '
    'Label1
    '
    Me.Label1.Height = 0.152!
    Me.Label1.HyperLink = Nothing
    Me.Label1.Left = 5.474!
    Me.Label1.Name = "Label1"
    Me.Label1.Style = "background-color: White; color: Black; font-size: 8pt; text-align: right"
    Me.Label1.Text = "Total Weight"
    Me.Label1.Top = 0.02!
    Me.Label1.Width = 0.763!
    '
    'txtTotalWeight
    '
    Me.txtTotalWeight.Height = 0.145!
    Me.txtTotalWeight.Left = 6.325!
    Me.txtTotalWeight.Name = "txtTotalWeight"
    Me.txtTotalWeight.Style = "color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.txtTotalWeight.Text = "0"
    Me.txtTotalWeight.Top = 0.02!
    Me.txtTotalWeight.Width = 0.573!
    '
    'lblPalletWeight
    '
    Me.lblPalletWeight.Height = 0.1409722!
    Me.lblPalletWeight.HyperLink = Nothing
    Me.lblPalletWeight.Left = 5.468!
    Me.lblPalletWeight.Name = "lblPalletWeight"
    Me.lblPalletWeight.Style = "background-color: White; color: Black; font-size: 8pt; text-align: right"
    Me.lblPalletWeight.Text = "Pallet Weight:"
    Me.lblPalletWeight.Top = 0.197!
    Me.lblPalletWeight.Width = 0.7999993!
    '
    'txtPalletWeight
    '
    Me.txtPalletWeight.Height = 0.135!
    Me.txtPalletWeight.Left = 6.332!
    Me.txtPalletWeight.Name = "txtPalletWeight"
    Me.txtPalletWeight.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
    Me.txtPalletWeight.Text = "0"
    Me.txtPalletWeight.Top = 0.217!
    Me.txtPalletWeight.Width = 0.5630006!
    '
    'txtGrossWeight
    '
    Me.txtGrossWeight.Height = 0.135!
    Me.txtGrossWeight.Left = 6.332!
    Me.txtGrossWeight.Name = "txtGrossWeight"
    Me.txtGrossWeight.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: left"
    Me.txtGrossWeight.Text = "0"
    Me.txtGrossWeight.Top = 0.387!
    Me.txtGrossWeight.Width = 0.5630006!
    '
    'lblGrossWeight
    '
    Me.lblGrossWeight.Height = 0.1409722!
    Me.lblGrossWeight.HyperLink = Nothing
    Me.lblGrossWeight.Left = 4.969!
    Me.lblGrossWeight.Name = "lblGrossWeight"
    Me.lblGrossWeight.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-align: right"
    Me.lblGrossWeight.Text = "Total Gross Weight:"
    Me.lblGrossWeight.Top = 0.387!
    Me.lblGrossWeight.Width = 1.29!
    '
    'Line15
    '
    Me.Line15.Height = 0!
    Me.Line15.Left = 5.545!
    Me.Line15.LineWeight = 1.0!
    Me.Line15.Name = "Line15"
    Me.Line15.Top = 0.361!
    Me.Line15.Width = 1.367918!
    Me.Line15.X1 = 5.545!
    Me.Line15.X2 = 6.912918!
    Me.Line15.Y1 = 0.361!
    Me.Line15.Y2 = 0.361!
    '
    'Line5
    '
    Me.Line5.AnchorBottom = True
    Me.Line5.Height = 0!
    Me.Line5.Left = 0.04!
    Me.Line5.LineWeight = 1.0!
    Me.Line5.Name = "Line5"
    Me.Line5.Top = 3.717!
    Me.Line5.Width = 7.613!
    Me.Line5.X1 = 0.04!
    Me.Line5.X2 = 7.653!
    Me.Line5.Y1 = 3.717!
    Me.Line5.Y2 = 3.717!
    '
    'LaserGroundBillPF
    '
    Me.MasterReport = False
    Me.PageSettings.DefaultPaperSize = False
    Me.PageSettings.Margins.Bottom = 0.25!
    Me.PageSettings.Margins.Left = 0.25!
    Me.PageSettings.Margins.Right = 0.25!
    Me.PageSettings.Margins.Top = 0.25!
    Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
    Me.PageSettings.PaperHeight = 11.69291!
    Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
    Me.PageSettings.PaperWidth = 8.267716!
    Me.PrintWidth = 7.736111!
    Me.Sections.Add(Me.ReportHeader1)
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.grpHeaderOverPackID)
    Me.Sections.Add(Me.grpHeaderPackageID)
    Me.Sections.Add(Me.grpHeaderOverpackType)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.grpFooterOverPackType)
    Me.Sections.Add(Me.grpFooterPackageID)
    Me.Sections.Add(Me.grpFooterOverPackID)
    Me.Sections.Add(Me.PageFooter)
    Me.Sections.Add(Me.ReportFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
    CType(Me.txtPackageQty, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtBoxType, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtHM, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtQtyAndUnits, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtChemicalRate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtChemicalCharges, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPackageWeightlbs, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNumOverPacks, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtWeight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtWeightType, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtQty, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtShipmentCount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAddBasic, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtShipMarine, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtClassDOT, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtFlashPoint, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtModeNum, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtLTDQTY, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtShowSpecBox, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtRegType, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtUSEIDLABELLTDQTY, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtOrderNum, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtReferenceNum, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text14, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text15, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text16, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text17, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text18, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field16, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text20, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text24, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text22, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text23, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text28, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text25, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text29, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text27, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field29, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNewCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNewCompanyAdd1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNewCompanyCityStateZip, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTOCityStateZip, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtUserField, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtModeID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imgFacsig, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPrepaid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text34, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text31, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text30, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text35, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text32, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text38, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text40, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text41, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text37, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text42, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text44, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text45, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text46, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text47, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text39, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text48, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text49, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text51, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text53, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text54, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text55, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text56, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text43, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text57, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text58, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text59, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text60, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field24, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text61, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field26, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field28, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTenderedYes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTenderedNo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field31, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field32, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCOD, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCODAmt, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCollect, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCODFee, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTotalCharges, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtFREIGHTCOLLECT, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field36, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field37, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field38, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field39, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtEmployeeID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNumOverPacks2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtOverPackID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNumOverPacksPackageID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPackageQtyPackageID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtWeightPackageID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtWeightTypePackageID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Field23, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPackageWeightlbs2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtShipmentCount2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtShipmentCount3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTotalWeight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPalletWeight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPalletWeight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtGrossWeight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblGrossWeight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
  End Sub

End Class
