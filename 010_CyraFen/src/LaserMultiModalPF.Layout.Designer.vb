Partial Class LaserMultiModalPF
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtExtendedDesc = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQtyAndUnits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPackGroup = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddBasic = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtClassDOT = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUNNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDOTName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtIMOInstruction = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line11Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23Section5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtRQ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSubsidiaryLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFlashPoint = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShipMarine = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtExpected = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRadioTypeDesc = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShipmentCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPackageQty2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtIMOShowInnerQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLithiumBatteries = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLithiumCells = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMaterialInnerQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtChemicalWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUnits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInnerPack = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRegType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRadioPack = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtChemicalID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.grpPageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.txtTotalPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPassenger = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtShipper = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtConsignee = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPages = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text60 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3Top = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3Left = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3Right = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line37 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.grpPageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.imgFacsig = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Text43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtEmployeeNameTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCompanyName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPlaceAndDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text46 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text52 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text54 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text55 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text56 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text57 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text58 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text59 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Field12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Field31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Box3LeftSection2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3RightSection2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line32 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line34 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line30 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line35 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line31 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line36 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtEmployeeID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.grpShipmentIDHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Line11Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3LeftSection12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3RightSection12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23Section12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpShipmentIDFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line11Section13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2Section13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14Section13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15Section13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16Section13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18Section13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3LeftSection13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3RightSection13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23Section13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpOverPackIDHeaderD = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Line11Section10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2Section10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14Section10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15Section10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16Section10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18Section10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3LeftSection10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3RightSection10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23Section10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpOverPackIDFooterD = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtIMOShowGrossWeight2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOverPackID5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line92 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line94 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line95 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line96 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line97 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line98 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line100 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtTotalGrossWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOverPackNetWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.grpOverPackIDHeaderC = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Line11Section1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2Section1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14Section1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15Section1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16Section1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18Section1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3LeftSection1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Box3RightSection1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23Section1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpOverPackIDFooterC = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtNumOverPacks2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUseGrossWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOverPackMarkings4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOverPackID4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line83 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line84 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line86 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line87 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line88 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line89 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line90 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpOverPackIDHeaderB = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.grpOverPackIDFooterB = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtOverPackID3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line76 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line75 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line77 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line78 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line79 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line80 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line81 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtOverPackMarkings = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.grpOverPackIDHeaderA = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.grpOverPackIDFooterA = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtOverPackID2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line67 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line66 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line68 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line69 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line70 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line71 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line72 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtNumOverPacks = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.grpPackageIDHeaderC = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.grpPackageIDFooterC = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtIMOShowGrossWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPackageGrossWeight = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGrossWeight = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPackageQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOverPackID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line58 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line57 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line59 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line60 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line61 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line62 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line63 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.grpPackageIDHeaderB = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.grpPackageIDFooterB = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtOverPackType2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtClass2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQRequired = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQValue = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line49 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line48 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line50 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line51 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line52 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line53 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line54 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Text31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSumOfQ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line39 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line40 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line41 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line42 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line43 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line44 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line45 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Field28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.grpPackageIDHeaderA = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.grpPackageIDFooterA = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtShipmentCount2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtOverPackQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtExtendedDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQtyAndUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPackGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddBasic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClassDOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDOTName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIMOInstruction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubsidiaryLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFlashPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipMarine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRadioTypeDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipmentCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPackageQty2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIMOShowInnerQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLithiumBatteries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLithiumCells, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaterialInnerQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChemicalWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInnerPack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRadioPack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassenger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConsignee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFacsig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeNameTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlaceAndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIMOShowGrossWeight2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackID5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalGrossWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackNetWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumOverPacks2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUseGrossWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackMarkings4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackID4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackID3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackMarkings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackID2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumOverPacks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIMOShowGrossWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPackageGrossWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrossWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPackageQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClass2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSumOfQ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipmentCount2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOverPackQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        'Detail
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtExtendedDesc, Me.txtQtyAndUnits, Me.txtPackGroup, Me.txtAddBasic, Me.txtClassDOT, Me.txtUNNum, Me.txtDOTName, Me.txtIMOInstruction, Me.Line11Section5, Me.Line2Section5, Me.Line14Section5, Me.Line15Section5, Me.Line16Section5, Me.Line18Section5, Me.Line23Section5, Me.txtRQ, Me.txtSubsidiaryLabel, Me.txtFlashPoint, Me.txtShipMarine, Me.txtExpected, Me.txtRadioTypeDesc, Me.txtShipmentCount, Me.txtQty, Me.txtPackageQty2, Me.txtBoxType, Me.txtIMOShowInnerQty, Me.txtLithiumBatteries, Me.txtLithiumCells, Me.txtMaterialInnerQty, Me.txtChemicalWeight, Me.txtUnits, Me.txtInnerPack, Me.txtRegType, Me.txtRadioPack, Me.txtChemicalID})
        Me.Detail.Height = 0.1923334!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        'txtExtendedDesc
        Me.txtExtendedDesc.DataField = "ExtendedDesc"
        Me.txtExtendedDesc.Height = 0.181!
        Me.txtExtendedDesc.Left = 7.292!
        Me.txtExtendedDesc.Name = "txtExtendedDesc"
        Me.txtExtendedDesc.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtExtendedDesc.Text = "ExtendedDesc"
        Me.txtExtendedDesc.Top = 0.04!
        Me.txtExtendedDesc.Width = 0.5539999!
        'txtQtyAndUnits
        Me.txtQtyAndUnits.DataField = "QtyAndUnits"
        Me.txtQtyAndUnits.Height = 0.1451667!
        Me.txtQtyAndUnits.Left = 5.215972!
        Me.txtQtyAndUnits.Name = "txtQtyAndUnits"
        Me.txtQtyAndUnits.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtQtyAndUnits.Text = "QtyAndUnits"
        Me.txtQtyAndUnits.Top = 0.04027778!
        Me.txtQtyAndUnits.Width = 1.510417!
        'txtPackGroup
        Me.txtPackGroup.CanGrow = false
        Me.txtPackGroup.DataField = "PackGroup"
        Me.txtPackGroup.Height = 0.1451667!
        Me.txtPackGroup.Left = 4.019444!
        Me.txtPackGroup.Name = "txtPackGroup"
        Me.txtPackGroup.Style = "background-color: White; color: Black; font-size: 8pt; text-align: center"
        Me.txtPackGroup.Text = "PackGroup"
        Me.txtPackGroup.Top = 0.04027778!
        Me.txtPackGroup.Width = 0.2819445!
        'txtAddBasic
        Me.txtAddBasic.DataField = "AddBasic"
        Me.txtAddBasic.Height = 0.1451667!
        Me.txtAddBasic.Left = 4.410417!
        Me.txtAddBasic.Name = "txtAddBasic"
        Me.txtAddBasic.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtAddBasic.Text = "AddBasic"
        Me.txtAddBasic.Top = 0.04027778!
        Me.txtAddBasic.Width = 0.7451389!
        'txtClassDOT
        Me.txtClassDOT.CanGrow = false
        Me.txtClassDOT.DataField = "ClassDOT"
        Me.txtClassDOT.Height = 0.1528056!
        Me.txtClassDOT.Left = 3.09375!
        Me.txtClassDOT.Name = "txtClassDOT"
        Me.txtClassDOT.Style = "background-color: White; color: Black; font-size: 8pt; text-align: center"
        Me.txtClassDOT.Text = "ClassDOT"
        Me.txtClassDOT.Top = 0.02083333!
        Me.txtClassDOT.Width = 0.75!
        'txtUNNum
        Me.txtUNNum.CanGrow = false
        Me.txtUNNum.DataField = "UNNum"
        Me.txtUNNum.Height = 0.1451667!
        Me.txtUNNum.Left = 0.15625!
        Me.txtUNNum.Name = "txtUNNum"
        Me.txtUNNum.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtUNNum.Text = "UNNum"
        Me.txtUNNum.Top = 0.02083333!
        Me.txtUNNum.Width = 0.7083333!
        'txtDOTName
        Me.txtDOTName.DataField = "DOTName"
        Me.txtDOTName.Height = 0.1423889!
        Me.txtDOTName.Left = 0.8645833!
        Me.txtDOTName.Name = "txtDOTName"
        Me.txtDOTName.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtDOTName.Text = "DOTName"
        Me.txtDOTName.Top = 0.03125!
        Me.txtDOTName.Width = 2.104167!
        'txtIMOInstruction
        Me.txtIMOInstruction.DataField = "IMOInstruction"
        Me.txtIMOInstruction.Height = 0.1409722!
        Me.txtIMOInstruction.Left = 6.786806!
        Me.txtIMOInstruction.Name = "txtIMOInstruction"
        Me.txtIMOInstruction.Style = "background-color: White; color: Black; font-size: 8pt; text-align: center"
        Me.txtIMOInstruction.Text = "IMOInstruction"
        Me.txtIMOInstruction.Top = 0.04027778!
        Me.txtIMOInstruction.Width = 0.4331942!
        'Line11Section5
        Me.Line11Section5.AnchorBottom = true
        Me.Line11Section5.Height = 0.1847222!
        Me.Line11Section5.Left = 0.8541667!
        Me.Line11Section5.LineWeight = 1.0!
        Me.Line11Section5.Name = "Line11Section5"
        Me.Line11Section5.Top = 0.0!
        Me.Line11Section5.Width = 0.0!
        Me.Line11Section5.X1 = 0.8541667!
        Me.Line11Section5.X2 = 0.8541667!
        Me.Line11Section5.Y1 = 0.0!
        Me.Line11Section5.Y2 = 0.1847222!
        'Line2Section5
        Me.Line2Section5.AnchorBottom = true
        Me.Line2Section5.Height = 0.1847222!
        Me.Line2Section5.Left = 3.020833!
        Me.Line2Section5.LineWeight = 1.0!
        Me.Line2Section5.Name = "Line2Section5"
        Me.Line2Section5.Top = 0.0!
        Me.Line2Section5.Width = 0.0!
        Me.Line2Section5.X1 = 3.020833!
        Me.Line2Section5.X2 = 3.020833!
        Me.Line2Section5.Y1 = 0.0!
        Me.Line2Section5.Y2 = 0.1847222!
        'Line14Section5
        Me.Line14Section5.AnchorBottom = true
        Me.Line14Section5.Height = 0.1847222!
        Me.Line14Section5.Left = 5.175694!
        Me.Line14Section5.LineWeight = 1.0!
        Me.Line14Section5.Name = "Line14Section5"
        Me.Line14Section5.Top = 0.0!
        Me.Line14Section5.Width = 0.0!
        Me.Line14Section5.X1 = 5.175694!
        Me.Line14Section5.X2 = 5.175694!
        Me.Line14Section5.Y1 = 0.0!
        Me.Line14Section5.Y2 = 0.1847222!
        'Line15Section5
        Me.Line15Section5.AnchorBottom = true
        Me.Line15Section5.Height = 0.1847222!
        Me.Line15Section5.Left = 6.766667!
        Me.Line15Section5.LineWeight = 1.0!
        Me.Line15Section5.Name = "Line15Section5"
        Me.Line15Section5.Top = 0.0!
        Me.Line15Section5.Width = 0.0!
        Me.Line15Section5.X1 = 6.766667!
        Me.Line15Section5.X2 = 6.766667!
        Me.Line15Section5.Y1 = 0.0!
        Me.Line15Section5.Y2 = 0.1847222!
        'Line16Section5
        Me.Line16Section5.AnchorBottom = true
        Me.Line16Section5.Height = 0.1847222!
        Me.Line16Section5.Left = 7.25!
        Me.Line16Section5.LineWeight = 1.0!
        Me.Line16Section5.Name = "Line16Section5"
        Me.Line16Section5.Top = 0.0!
        Me.Line16Section5.Width = 0.0!
        Me.Line16Section5.X1 = 7.25!
        Me.Line16Section5.X2 = 7.25!
        Me.Line16Section5.Y1 = 0.0!
        Me.Line16Section5.Y2 = 0.1847222!
        'Line18Section5
        Me.Line18Section5.AnchorBottom = true
        Me.Line18Section5.Height = 0.1847222!
        Me.Line18Section5.Left = 3.896528!
        Me.Line18Section5.LineWeight = 1.0!
        Me.Line18Section5.Name = "Line18Section5"
        Me.Line18Section5.Top = 0.0!
        Me.Line18Section5.Width = 0.0!
        Me.Line18Section5.X1 = 3.896528!
        Me.Line18Section5.X2 = 3.896528!
        Me.Line18Section5.Y1 = 0.0!
        Me.Line18Section5.Y2 = 0.1847222!
        'Line23Section5
        Me.Line23Section5.AnchorBottom = true
        Me.Line23Section5.Height = 0.1847222!
        Me.Line23Section5.Left = 4.370139!
        Me.Line23Section5.LineWeight = 1.0!
        Me.Line23Section5.Name = "Line23Section5"
        Me.Line23Section5.Top = 0.0!
        Me.Line23Section5.Width = 0.0!
        Me.Line23Section5.X1 = 4.370139!
        Me.Line23Section5.X2 = 4.370139!
        Me.Line23Section5.Y1 = 0.0!
        Me.Line23Section5.Y2 = 0.1847222!
        'txtRQ
        Me.txtRQ.DataField = "RQ"
        Me.txtRQ.Height = 0.172!
        Me.txtRQ.Left = 0.062!
        Me.txtRQ.Name = "txtRQ"
        Me.txtRQ.Text = "RQ"
        Me.txtRQ.Top = 0.375!
        Me.txtRQ.Visible = false
        Me.txtRQ.Width = 1.033!
        'txtSubsidiaryLabel
        Me.txtSubsidiaryLabel.DataField = "SubsidiaryLabel"
        Me.txtSubsidiaryLabel.Height = 0.172!
        Me.txtSubsidiaryLabel.Left = 0.083!
        Me.txtSubsidiaryLabel.Name = "txtSubsidiaryLabel"
        Me.txtSubsidiaryLabel.Text = "SubsidiaryLabel"
        Me.txtSubsidiaryLabel.Top = 0.354!
        Me.txtSubsidiaryLabel.Visible = false
        Me.txtSubsidiaryLabel.Width = 1.033!
        'txtFlashPoint
        Me.txtFlashPoint.DataField = "FlashPoint"
        Me.txtFlashPoint.Height = 0.172!
        Me.txtFlashPoint.Left = 0.021!
        Me.txtFlashPoint.Name = "txtFlashPoint"
        Me.txtFlashPoint.Text = "FlashPoint"
        Me.txtFlashPoint.Top = 0.354!
        Me.txtFlashPoint.Visible = false
        Me.txtFlashPoint.Width = 1.033!
        'txtShipMarine
        Me.txtShipMarine.DataField = "ShipMarine"
        Me.txtShipMarine.Height = 0.172!
        Me.txtShipMarine.Left = 0.042!
        Me.txtShipMarine.Name = "txtShipMarine"
        Me.txtShipMarine.Text = "ShipMarine"
        Me.txtShipMarine.Top = 0.396!
        Me.txtShipMarine.Visible = false
        Me.txtShipMarine.Width = 1.033!
        'txtExpected
        Me.txtExpected.DataField = "Expected"
        Me.txtExpected.Height = 0.172!
        Me.txtExpected.Left = 0.104!
        Me.txtExpected.Name = "txtExpected"
        Me.txtExpected.Text = "Expected"
        Me.txtExpected.Top = 0.417!
        Me.txtExpected.Visible = false
        Me.txtExpected.Width = 1.033!
        'txtRadioTypeDesc
        Me.txtRadioTypeDesc.DataField = "RadioTypeDesc"
        Me.txtRadioTypeDesc.Height = 0.172!
        Me.txtRadioTypeDesc.Left = 0.104!
        Me.txtRadioTypeDesc.Name = "txtRadioTypeDesc"
        Me.txtRadioTypeDesc.Text = "RadioTypeDesc"
        Me.txtRadioTypeDesc.Top = 0.375!
        Me.txtRadioTypeDesc.Visible = false
        Me.txtRadioTypeDesc.Width = 1.033!
        'txtShipmentCount
        Me.txtShipmentCount.DataField = "ShipmentCount"
        Me.txtShipmentCount.Height = 0.172!
        Me.txtShipmentCount.Left = 0.062!
        Me.txtShipmentCount.Name = "txtShipmentCount"
        Me.txtShipmentCount.Text = "ShipmentCount"
        Me.txtShipmentCount.Top = 0.354!
        Me.txtShipmentCount.Visible = false
        Me.txtShipmentCount.Width = 1.033!
        'txtQty
        Me.txtQty.DataField = "Qty"
        Me.txtQty.Height = 0.172!
        Me.txtQty.Left = 0.125!
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Text = "Qty"
        Me.txtQty.Top = 0.396!
        Me.txtQty.Visible = false
        Me.txtQty.Width = 1.033!
        'txtPackageQty2
        Me.txtPackageQty2.DataField = "PackageQty"
        Me.txtPackageQty2.Height = 0.172!
        Me.txtPackageQty2.Left = 0.125!
        Me.txtPackageQty2.Name = "txtPackageQty2"
        Me.txtPackageQty2.Text = "PackageQty"
        Me.txtPackageQty2.Top = 0.375!
        Me.txtPackageQty2.Visible = false
        Me.txtPackageQty2.Width = 1.033!
        'txtBoxType
        Me.txtBoxType.DataField = "BoxType"
        Me.txtBoxType.Height = 0.172!
        Me.txtBoxType.Left = 0.187!
        Me.txtBoxType.Name = "txtBoxType"
        Me.txtBoxType.Text = "BoxType"
        Me.txtBoxType.Top = 0.396!
        Me.txtBoxType.Visible = false
        Me.txtBoxType.Width = 1.033!
        'txtIMOShowInnerQty
        Me.txtIMOShowInnerQty.DataField = "IMOShowInnerQty"
        Me.txtIMOShowInnerQty.Height = 0.172!
        Me.txtIMOShowInnerQty.Left = 0.167!
        Me.txtIMOShowInnerQty.Name = "txtIMOShowInnerQty"
        Me.txtIMOShowInnerQty.Text = "IMOShowInnerQty"
        Me.txtIMOShowInnerQty.Top = 0.396!
        Me.txtIMOShowInnerQty.Visible = false
        Me.txtIMOShowInnerQty.Width = 1.033!
        'txtLithiumBatteries
        Me.txtLithiumBatteries.DataField = "LithiumBatteries"
        Me.txtLithiumBatteries.Height = 0.172!
        Me.txtLithiumBatteries.Left = 1.604!
        Me.txtLithiumBatteries.Name = "txtLithiumBatteries"
        Me.txtLithiumBatteries.Text = "LithiumBatteries"
        Me.txtLithiumBatteries.Top = 0.417!
        Me.txtLithiumBatteries.Visible = false
        Me.txtLithiumBatteries.Width = 1.033!
        'txtLithiumCells
        Me.txtLithiumCells.DataField = "LithiumCells"
        Me.txtLithiumCells.Height = 0.172!
        Me.txtLithiumCells.Left = 1.625!
        Me.txtLithiumCells.Name = "txtLithiumCells"
        Me.txtLithiumCells.Text = "LithiumCells"
        Me.txtLithiumCells.Top = 0.417!
        Me.txtLithiumCells.Visible = false
        Me.txtLithiumCells.Width = 1.033!
        'txtMaterialInnerQty
        Me.txtMaterialInnerQty.DataField = "MaterialInnerQty"
        Me.txtMaterialInnerQty.Height = 0.172!
        Me.txtMaterialInnerQty.Left = 1.604!
        Me.txtMaterialInnerQty.Name = "txtMaterialInnerQty"
        Me.txtMaterialInnerQty.Text = "MaterialInnerQty"
        Me.txtMaterialInnerQty.Top = 0.437!
        Me.txtMaterialInnerQty.Visible = false
        Me.txtMaterialInnerQty.Width = 1.033!
        'txtChemicalWeight
        Me.txtChemicalWeight.DataField = "ChemicalWeight"
        Me.txtChemicalWeight.Height = 0.172!
        Me.txtChemicalWeight.Left = 1.646!
        Me.txtChemicalWeight.Name = "txtChemicalWeight"
        Me.txtChemicalWeight.Text = "ChemicalWeight"
        Me.txtChemicalWeight.Top = 0.417!
        Me.txtChemicalWeight.Visible = false
        Me.txtChemicalWeight.Width = 1.033!
        'txtUnits
        Me.txtUnits.DataField = "Units"
        Me.txtUnits.Height = 0.172!
        Me.txtUnits.Left = 1.625!
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.Text = "Units"
        Me.txtUnits.Top = 0.437!
        Me.txtUnits.Visible = false
        Me.txtUnits.Width = 1.033!
        'txtInnerPack
        Me.txtInnerPack.DataField = "InnerPack"
        Me.txtInnerPack.Height = 0.172!
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
