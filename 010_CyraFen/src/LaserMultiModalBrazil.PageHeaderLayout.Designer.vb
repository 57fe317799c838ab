Partial Public Class LaserMultiModalBrazil
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LaserMultiModalBrazil))
        'txtShipmentCount
        Me.txtShipmentCount.Left = 0.062!
        Me.txtShipmentCount.Name = "txtShipmentCount"
        Me.txtShipmentCount.Text = "ShipmentCount"
        Me.txtShipmentCount.Top = 0.354!
        Me.txtShipmentCount.Visible = False
        Me.txtShipmentCount.Width = 1.033!
        'txtQty
        Me.txtQty.DataField = "Qty"
        Me.txtQty.Height = 0.172!
        Me.txtQty.Left = 0.125!
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Text = "Qty"
        Me.txtQty.Top = 0.396!
        Me.txtQty.Visible = False
        Me.txtQty.Width = 1.033!
        'txtPackageQty2
        Me.txtPackageQty2.DataField = "PackageQty"
        Me.txtPackageQty2.Height = 0.172!
        Me.txtPackageQty2.Left = 0.125!
        Me.txtPackageQty2.Name = "txtPackageQty2"
        Me.txtPackageQty2.Text = "PackageQty"
        Me.txtPackageQty2.Top = 0.375!
        Me.txtPackageQty2.Visible = False
        Me.txtPackageQty2.Width = 1.033!
        'txtBoxType
        Me.txtBoxType.DataField = "BoxType"
        Me.txtBoxType.Height = 0.172!
        Me.txtBoxType.Left = 0.187!
        Me.txtBoxType.Name = "txtBoxType"
        Me.txtBoxType.Text = "BoxType"
        Me.txtBoxType.Top = 0.396!
        Me.txtBoxType.Visible = False
        Me.txtBoxType.Width = 1.033!
        'txtIMOShowInnerQty
        Me.txtIMOShowInnerQty.DataField = "IMOShowInnerQty"
        Me.txtIMOShowInnerQty.Height = 0.172!
        Me.txtIMOShowInnerQty.Left = 0.167!
        Me.txtIMOShowInnerQty.Name = "txtIMOShowInnerQty"
        Me.txtIMOShowInnerQty.Text = "IMOShowInnerQty"
        Me.txtIMOShowInnerQty.Top = 0.396!
        Me.txtIMOShowInnerQty.Visible = False
        Me.txtIMOShowInnerQty.Width = 1.033!
        'txtLithiumBatteries
        Me.txtLithiumBatteries.DataField = "LithiumBatteries"
        Me.txtLithiumBatteries.Height = 0.172!
        Me.txtLithiumBatteries.Left = 1.604!
        Me.txtLithiumBatteries.Name = "txtLithiumBatteries"
        Me.txtLithiumBatteries.Text = "LithiumBatteries"
        Me.txtLithiumBatteries.Top = 0.417!
        Me.txtLithiumBatteries.Visible = False
        Me.txtLithiumBatteries.Width = 1.033!
        'txtLithiumCells
        Me.txtLithiumCells.DataField = "LithiumCells"
        Me.txtLithiumCells.Height = 0.172!
        Me.txtLithiumCells.Left = 1.625!
        Me.txtLithiumCells.Name = "txtLithiumCells"
        Me.txtLithiumCells.Text = "LithiumCells"
        Me.txtLithiumCells.Top = 0.417!
        Me.txtLithiumCells.Visible = False
        Me.txtLithiumCells.Width = 1.033!
        'txtMaterialInnerQty
        Me.txtMaterialInnerQty.DataField = "MaterialInnerQty"
        Me.txtMaterialInnerQty.Height = 0.172!
        Me.txtMaterialInnerQty.Left = 1.604!
        Me.txtMaterialInnerQty.Name = "txtMaterialInnerQty"
        Me.txtMaterialInnerQty.Text = "MaterialInnerQty"
        Me.txtMaterialInnerQty.Top = 0.437!
        Me.txtMaterialInnerQty.Visible = False
        Me.txtMaterialInnerQty.Width = 1.033!
        'txtChemicalWeight
        Me.txtChemicalWeight.DataField = "ChemicalWeight"
        Me.txtChemicalWeight.Height = 0.172!
        Me.txtChemicalWeight.Left = 1.646!
        Me.txtChemicalWeight.Name = "txtChemicalWeight"
        Me.txtChemicalWeight.Text = "ChemicalWeight"
        Me.txtChemicalWeight.Top = 0.417!
        Me.txtChemicalWeight.Visible = False
        Me.txtChemicalWeight.Width = 1.033!
        'txtUnits
        Me.txtUnits.DataField = "Units"
        Me.txtUnits.Height = 0.172!
        Me.txtUnits.Left = 1.625!
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.Text = "Units"
        Me.txtUnits.Top = 0.437!
        Me.txtUnits.Visible = False
        Me.txtUnits.Width = 1.033!
        'txtInnerPack
        Me.txtInnerPack.DataField = "InnerPack"
        Me.txtInnerPack.Height = 0.172!
        Me.txtInnerPack.Left = 1.625!
        Me.txtInnerPack.Name = "txtInnerPack"
        Me.txtInnerPack.Text = "InnerPack"
        Me.txtInnerPack.Top = 0.437!
        Me.txtInnerPack.Visible = False
        Me.txtInnerPack.Width = 1.033!
        'txtRegType
        Me.txtRegType.DataField = "RegType"
        Me.txtRegType.Height = 0.172!
        Me.txtRegType.Left = 1.521!
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.Text = "Regtype"
        Me.txtRegType.Top = 0.375!
        Me.txtRegType.Visible = False
        Me.txtRegType.Width = 1.033!
        'txtRadioPack
        Me.txtRadioPack.DataField = "RadioPack"
        Me.txtRadioPack.Height = 0.172!
        Me.txtRadioPack.Left = 1.583!
        Me.txtRadioPack.Name = "txtRadioPack"
        Me.txtRadioPack.Text = "RadioPack"
        Me.txtRadioPack.Top = 0.396!
        Me.txtRadioPack.Visible = False
        Me.txtRadioPack.Width = 1.033!
        'txtChemicalID
        Me.txtChemicalID.DataField = "ChemicalID"
        Me.txtChemicalID.Height = 0.2!
        Me.txtChemicalID.Left = 1.646!
        Me.txtChemicalID.Name = "txtChemicalID"
        Me.txtChemicalID.Text = "ChemicalID"
        Me.txtChemicalID.Top = 0.354!
        Me.txtChemicalID.Visible = False
        Me.txtChemicalID.Width = 1.0!
        'grpPageHeader
        Me.grpPageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label21, Me.Label20, Me.Label14, Me.Label8, Me.Label7, Me.Label4, Me.Label3, Me.txtTotalPageCount, Me.txtPageCount, Me.Text14, Me.Text9, Me.txtPassenger, Me.txtCargo, Me.Field1, Me.Text1, Me.Text8, Me.Text2, Me.Text23, Me.Text28, Me.Text29, Me.Text30, Me.Text32, Me.Text34, Me.Text35, Me.Text15, Me.txtShipper, Me.txtConsignee, Me.Text3, Me.txtPages, Me.Text5, Me.Text6, Me.Text7, Me.Text38, Me.Text37, Me.Text11, Me.Text16, Me.Text17, Me.Text18, Me.Text19, Me.Text20, Me.Field30, Me.Text48, Me.Field7, Me.Field9, Me.Field10, Me.Field11, Me.Text60, Me.Line3, Me.Line1, Me.Line6, Me.Line11, Me.Line2, Me.Line14, Me.Line15, Me.Line16, Me.Line17, Me.Line7, Me.Line18, Me.Box3Top, Me.Box3Left, Me.Box3Right, Me.Line23, Me.Line24, Me.Line4, Me.Line25, Me.Line5, Me.Line26, Me.Line9, Me.Line27, Me.Line37, Me.TextBox1, Me.TextBox4, Me.TextBox5, Me.Label1, Me.Label2, Me.Label5, Me.Label6, Me.Label9, Me.TextBox2, Me.TextBox3, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label15, Me.Label16, Me.Line38, Me.Label17, Me.Label18, Me.Label19, Me.Label22, Me.Label23, Me.Label24, Me.Label25, Me.Label26, Me.Line46, Me.Label53, Me.Label54})
        Me.grpPageHeader.Height = 5.185293!
        Me.grpPageHeader.Name = "grpPageHeader"
        'Label21
        Me.Label21.Height = 0.1353052!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 1.749!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "background-color: White; color: Black; font-size: 7pt; font-style: italic; text-" &
    "align: left"
        Me.Label21.Text = "13 Destino:"
        Me.Label21.Top = 3.877!
        Me.Label21.Width = 1.490278!
        'Label20
        Me.Label20.Height = 0.1353052!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 0.1580279!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "background-color: White; color: Black; font-size: 7pt; font-style: italic; text-" &
    "align: left"
        Me.Label20.Text = "12 Porto de descarga:"
        Me.Label20.Top = 3.877!
        Me.Label20.Width = 1.550694!
        'Label14
        Me.Label14.Height = 0.1360001!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 4.827029!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "background-color: White; color: Black; font-size: 7pt; font-style: italic; text-" &
    "align: left"
        Me.Label14.Text = "5 Referência do Agenciador de Carga:"
        Me.Label14.Top = 1.43!
        Me.Label14.Width = 1.71!
        'Label8
        Me.Label8.Height = 0.13!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.313029!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "background-color: White; color: Black; font-size: 7pt; font-style: italic; text-" &
    "align: left"
        Me.Label8.Text = "7 Transportador (a ser preenchida pelo transportador):"
        Me.Label8.Top = 1.716!
        Me.Label8.Width = 3.193!
        'Label7
        Me.Label7.Height = 0.135!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.1570281!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "background-color: White; color: Black; font-size: 7pt; font-style: italic; text-" &
    "align: left"
        Me.Label7.Text = "6 Consignatário (Razão Social + Endereço Completo):"
        Me.Label7.Top = 1.721!
        Me.Label7.Width = 2.371!
        'Label4
        Me.Label4.Height = 0.266!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.085!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "background-color: White; color: Black; font-size: 7pt; font-style: italic; font-w" &
    "eight: normal"
        Me.Label4.Text = "Este formulário pode ser utilizado como Declaração de Carga Perigosa já que atende as exi" &
    "gências do SOLAS 74, Capítulo VII, regulamento 5; MARPOL 73/78, Annexo III, regula" &
    "mento 4."
        Me.Label4.Top = 0.434!
        Me.Label4.Width = 7.769001!
        'Label3
        Me.Label3.Height = 0.1560001!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.07700001!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "background-color: White; color: Black; font-size: 7pt; font-style: italic; font-w" &
    "eight: normal; text-align: center"
        Me.Label3.Text = "Formulário Multimodal de Carga Perigosa"
        Me.Label3.Top = 0.161!
        Me.Label3.Width = 7.773611!
        'txtTotalPageCount
        Me.txtTotalPageCount.CanGrow = False
        Me.txtTotalPageCount.Height = 0.1652778!
        Me.txtTotalPageCount.Left = 4.079029!
        Me.txtTotalPageCount.Name = "txtTotalPageCount"
        Me.txtTotalPageCount.Style = "background-color: White; color: Black; font-size: 7pt; font-weight: normal; tex" &
    "t-align: left"
        Me.txtTotalPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtTotalPageCount.Text = "TotalPageCount"
        Me.txtTotalPageCount.Top = 0.993!
        Me.txtTotalPageCount.Width = 0.2694444!
        'txtPageCount
        Me.txtPageCount.CanGrow = False
        Me.txtPageCount.Height = 0.1652778!
        Me.txtPageCount.Left = 3.772029!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "background-color: White; color: Black; font-size: 7pt; font-weight: normal; tex" &
    "t-align: left"
        Me.txtPageCount.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = "PageNumber"
        Me.txtPageCount.Top = 0.993!
        Me.txtPageCount.Width = 0.1666667!
        'Text14
        Me.Text14.Height = 0.261861!
        Me.Text14.HyperLink = Nothing
        Me.Text14.Left = 0.302111!
        Me.Text14.Name = "Text14"
        Me.Text14.Style = "background-color: White; color: Black; font-size: 8pt; text-align: center"
        Me.Text14.Text = "PASSENGER AND CARGO " &
    ControlChars.Lf & "AIRCRAFT"
        Me.Text14.Top = 2.829145!
        Me.Text14.Width = 1.384028!
        'Text9
        Me.Text9.Height = 0.261861!
        Me.Text9.HyperLink = Nothing
        Me.Text9.Left = 1.691695!
        Me.Text9.Name = "Text9"
        Me.Text9.Style = "background-color: White; color: Black; font-size: 8pt; text-align: center"
        Me.Text9.Text = "CARGO AIRCRAFT " &
    ControlChars.Lf & "ONLY"
        Me.Text9.Top = 2.829145!
        Me.Text9.Width = 1.389583!
        'txtPassenger
        Me.txtPassenger.Height = 0.2618056!
        Me.txtPassenger.HyperLink = Nothing
        Me.txtPassenger.Left = 0.3222499!
        Me.txtPassenger.Name = "txtPassenger"
        Me.txtPassenger.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-ali" &
    "gn: left"
        Me.txtPassenger.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.txtPassenger.Top = 2.809005!
        Me.txtPassenger.Width = 1.349306!
        'txtCargo
        Me.txtCargo.Height = 0.2820001!
        Me.txtCargo.HyperLink = Nothing
        Me.txtCargo.Left = 1.731972!
        Me.txtCargo.Name = "txtCargo"
        Me.txtCargo.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-ali" &
    "gn: left"
        Me.txtCargo.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.txtCargo.Top = 2.809005!
        Me.txtCargo.Width = 1.349306!
        'Field1
        Me.Field1.CanGrow = False
        Me.Field1.DataField = "Handling"
        Me.Field1.Height = 0.616083!
        Me.Field1.Left = 3.343029!
        Me.Field1.Name = "Field1"
        Me.Field1.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field1.Text = "Handling"
        Me.Field1.Top = 3.389!
        Me.Field1.Width = 4.470833!
        'Text1
        Me.Text1.Height = 0.15625!
        Me.Text1.HyperLink = Nothing
        Me.Text1.Left = 0.08055556!
        Me.Text1.Name = "Text1"
        Me.Text1.Style = "background-color: White; color: Black; font-size: 9pt; font-weight: bold; text-a" &
    "lign: center; ddo-char-set: 0"
        Me.Text1.Text = "MULTIMODAL DANGEROUS GOODS FORM"
        Me.Text1.Top = 0.0!
        Me.Text1.Width = 7.773611!
        'Text8
        Me.Text8.Height = 0.135!
        Me.Text8.HyperLink = Nothing
        Me.Text8.Left = 0.1610279!
        Me.Text8.Name = "Text8"
        Me.Text8.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text8.Text = "6  Consignee:"
        Me.Text8.Top = 1.585!
        Me.Text8.Width = 0.6630002!
        'Text2
        Me.Text2.Height = 0.13!
        Me.Text2.HyperLink = Nothing
        Me.Text2.Left = 0.1610279!
        Me.Text2.Name = "Text2"
        Me.Text2.Style = "color: Black; font-size: 7pt; text-align: left"
        Me.Text2.Text = "1  Shipper/Consignor/Sender:"
        Me.Text2.Top = 0.6850001!
        Me.Text2.Width = 1.554167!
        'Text23
        Me.Text23.Height = 0.15625!
        Me.Text23.HyperLink = Nothing
        Me.Text23.Left = 1.094028!
        Me.Text23.Name = "Text23"
        Me.Text23.Style = "background-color: White; color: Black; font-size: 7pt; text-align: center"
        Me.Text23.Text = "Proper Shipping Name"
        Me.Text23.Top = 4.62!
        Me.Text23.Width = 1.577778!
        'Text28
        Me.Text28.Height = 0.2449997!
        Me.Text28.HyperLink = Nothing
        Me.Text28.Left = 3.085029!
        Me.Text28.Name = "Text28"
        Me.Text28.Style = "background-color: White; color: Black; font-size: 7pt; text-align: center"
        Me.Text28.Text = "Class/(Subsidiary Risk) "
        Me.Text28.Top = 4.612!
        Me.Text28.Width = 0.7760001!
        'Text29
        Me.Text29.Height = 0.5791667!
        Me.Text29.HyperLink = Nothing
        Me.Text29.Left = 0.3333061!
        Me.Text29.Name = "Text29"
        Me.Text29.Style = "background-color: White; color: Black; font-size: 7pt; text-align: center"
        Me.Text29.Text = "UN or ID No."
        Me.Text29.Top = 4.590501!
        Me.Text29.Width = 0.2402778!
        'Text30
        Me.Text30.Height = 0.1491655!
        Me.Text30.HyperLink = Nothing
        Me.Text30.Left = 3.960029!
        Me.Text30.Name = "Text30"
        Me.Text30.Style = "background-color: White; color: Black; font-size: 7pt; text-align: center"
        Me.Text30.Text = "PG"
        Me.Text30.Top = 4.634!
        Me.Text30.Width = 0.3530001!
        'Text32
        Me.Text32.Height = 0.2618056!
        Me.Text32.HyperLink = Nothing
        Me.Text32.Left = 5.518029!
        Me.Text32.Name = "Text32"
        Me.Text32.Style = "background-color: White; color: Black; font-size: 7pt; text-align: center"
        Me.Text32.Text = "Number and kind of packages"
        Me.Text32.Top = 4.595!
        Me.Text32.Width = 0.8055556!
        'Text34
        Me.Text34.Height = 0.2519999!
        Me.Text34.HyperLink = Nothing
        Me.Text34.Left = 6.802029!
        Me.Text34.Name = "Text34"
        Me.Text34.Style = "background-color: White; color: Black; font-size: 7pt; text-align: center"
        Me.Text34.Text = "Packing Inst."
        Me.Text34.Top = 4.6!
        Me.Text34.Width = 0.4230567!
        'Text35
        Me.Text35.Height = 0.2618056!
        Me.Text35.HyperLink = Nothing
        Me.Text35.Left = 7.290029!
        Me.Text35.Name = "Text35"
        Me.Text35.Style = "background-color: White; color: Black; font-size: 7pt; text-align: center"
        Me.Text35.Text = "Authoriz-" &
    ControlChars.Lf & "ation"
        Me.Text35.Top = 4.605!
        Me.Text35.Width = 0.54375!
        'Text15
        Me.Text15.Height = 0.1450002!
        Me.Text15.HyperLink = Nothing
        Me.Text15.Left = 0.1666395!
        Me.Text15.Name = "Text15"
        Me.Text15.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text15.Text = "14  Shipping marks"
        Me.Text15.Top = 4.423834!
        Me.Text15.Width = 0.9773884!
        'txtShipper
        Me.txtShipper.Height = 0.4770001!
        Me.txtShipper.HyperLink = Nothing
        Me.txtShipper.Left = 0.3120279!
        Me.txtShipper.Name = "txtShipper"
        Me.txtShipper.Style = "color: Black; font-size: 7pt; text-align: left"
        Me.txtShipper.Text = "{@NewCompanyName}" & ControlChars.Lf & "{@NewCompanyAdd1} {@NewCompanyAdd2}" & ControlChars.Lf & "{@" &
    "NewCompanyCityStateZip}" & ControlChars.Lf & "{@NewCompanyPhone}"
        Me.txtShipper.Top = 1.071!
        Me.txtShipper.Width = 2.93!
        'txtConsignee
        Me.txtConsignee.Height = 0.5790002!
        Me.txtConsignee.HyperLink = Nothing
        Me.txtConsignee.Left = 0.3020281!
        Me.txtConsignee.Name = "txtConsignee"
        Me.txtConsignee.Style = "color: Black; font-size: 7pt; text-align: left"
        Me.txtConsignee.Text = "{PrintPaperWork.Name}" & ControlChars.Lf & "{@CustomerFullName}" & ControlChars.Lf & "{PrintPaperWork." &
    "Address} {PrintPaperWork.Address2}" & ControlChars.Lf & "{@CustomerCityStateZip}"
        Me.txtConsignee.Top = 1.872!
        Me.txtConsignee.Width = 2.9!
        'Text3
        Me.Text3.Height = 0.121!
        Me.Text3.HyperLink = Nothing
        Me.Text3.Left = 3.323029!
        Me.Text3.Name = "Text3"
        Me.Text3.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text3.Text = "2  Transport document number: "
        Me.Text3.Top = 0.68!
        Me.Text3.Width = 1.635083!
        'txtPages
        Me.txtPages.Height = 0.1409722!
        Me.txtPages.HyperLink = Nothing
        Me.txtPages.Left = 3.308029!
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.txtPages.Text = "3  Page"
        Me.txtPages.Top = 1.007!
        Me.txtPages.Width = 0.441!
        'Text5
        Me.Text5.Height = 0.135667!
        Me.Text5.HyperLink = Nothing
        Me.Text5.Left = 4.853029!
        Me.Text5.Name = "Text5"
        Me.Text5.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text5.Text = "4  Shipper's reference:"
        Me.Text5.Top = 0.957!
        Me.Text5.Width = 1.192528!
        'Text6
        Me.Text6.Height = 0.1360002!
        Me.Text6.HyperLink = Nothing
        Me.Text6.Left = 4.833029!
        Me.Text6.Name = "Text6"
        Me.Text6.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text6.Text = "5  Freight forwarder's reference:  {PrintPaperWork2.MULTI5}"
        Me.Text6.Top = 1.299!
        Me.Text6.Width = 1.669667!
        'Text7
        Me.Text7.Height = 0.13!
        Me.Text7.HyperLink = Nothing
        Me.Text7.Left = 3.323029!
        Me.Text7.Name = "Text7"
        Me.Text7.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text7.Text = "7  Carrier (to be completed by the carrier):"
        Me.Text7.Top = 1.585!
        Me.Text7.Width = 2.114583!
        'Text38
        Me.Text38.Height = 0.4632501!
        Me.Text38.HyperLink = Nothing
        Me.Text38.Left = 3.323029!
        Me.Text38.Name = "Text38"
        Me.Text38.Style = "background-color: White; color: Black; font-size: 7pt; font-weight: normal; text-" &
    "align: left"
        Me.Text38.Text = resources.GetString("Text38.Text")
        Me.Text38.Top = 1.973!
        Me.Text38.Width = 4.490972!
        'Text37
        Me.Text37.Height = 0.125!
        Me.Text37.HyperLink = Nothing
        Me.Text37.Left = 3.323029!
        Me.Text37.Name = "Text37"
        Me.Text37.Style = "background-color: White; color: Black; font-size: 7pt; font-weight: bold; text-a" &
    "lign: left"
        Me.Text37.Text = "SHIPPER'S DECLARATION"
        Me.Text37.Top = 1.842!
        Me.Text37.Width = 1.711806!
        'Text11
        Me.Text11.Height = 0.1409722!
        Me.Text11.HyperLink = Nothing
        Me.Text11.Left = 0.1611388!
        Me.Text11.Name = "Text11"
        Me.Text11.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text11.Text = "8  This shipment is within the limitations prescribed for:"
        Me.Text11.Top = 2.50692!
        Me.Text11.Width = 3.020833!
        'Text16
        Me.Text16.Height = 0.1355002!
        Me.Text16.HyperLink = Nothing
        Me.Text16.Left = 0.1610279!
        Me.Text16.Name = "Text16"
        Me.Text16.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text16.Text = "10  Vessel/Voyage No.:"
        Me.Text16.Top = 3.126!
        Me.Text16.Width = 1.550694!
        'Text17
        Me.Text17.Height = 0.134944!
        Me.Text17.HyperLink = Nothing
        Me.Text17.Left = 3.323029!
        Me.Text17.Name = "Text17"
        Me.Text17.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text17.Text = "9  Additional handling information:"
        Me.Text17.Top = 3.092!
        Me.Text17.Width = 1.832639!
        'Text18
        Me.Text18.Height = 0.1353052!
        Me.Text18.HyperLink = Nothing
        Me.Text18.Left = 0.1610279!
        Me.Text18.Name = "Text18"
        Me.Text18.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text18.Text = "12 Port/place of discharge:"
        Me.Text18.Top = 3.729!
        Me.Text18.Width = 1.550694!
        'Text19
        Me.Text19.Height = 0.1355002!
        Me.Text19.HyperLink = Nothing
        Me.Text19.Left = 1.752028!
        Me.Text19.Name = "Text19"
        Me.Text19.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text19.Text = "11 Port of Loading:"
        Me.Text19.Top = 3.136!
        Me.Text19.Width = 1.490278!
        'Text20
        Me.Text20.Height = 0.1353052!
        Me.Text20.HyperLink = Nothing
        Me.Text20.Left = 1.752!
        Me.Text20.Name = "Text20"
        Me.Text20.Style = "background-color: White; color: Black; font-size: 7pt; text-align: left"
        Me.Text20.Text = "13  Destination:"
        Me.Text20.Top = 3.729!
        Me.Text20.Width = 1.490278!
        'Field30
        Me.Field30.CanGrow = False
        Me.Field30.DataField = "EmergencyNum"
        Me.Field30.Height = 0.2924724!
        Me.Field30.Left = 5.123029!
        Me.Field30.Name = "Field30"
        Me.Field30.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field30.Text = "EmergencyNum"
        Me.Field30.Top = 4.045!
        Me.Field30.Width = 2.710305!
        'Text48
        Me.Text48.Height = 0.1611111!
        Me.Text48.HyperLink = Nothing
        Me.Text48.Left = 3.528029!
        Me.Text48.Name = "Text48"
        Me.Text48.Style = "background-color: White; color: Black; font-size: 7pt; font-weight: bold; text-a" &
    "lign: right"
        Me.Text48.Text = "24-Hour Response Number:"
        Me.Text48.Top = 4.025!
        Me.Text48.Width = 1.550694!
        'Field7
        Me.Field7.DataField = "MULTI10"
        Me.Field7.Height = 0.2416667!
        Me.Field7.Left = 0.1410279!
        Me.Field7.Name = "Field7"
        Me.Field7.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field7.Text = "MULTI10"
        Me.Field7.Top = 3.422!
        Me.Field7.Width = 1.510417!
        'Field9
        Me.Field9.DataField = "MULTI11"
        Me.Field9.Height = 0.2215278!
        Me.Field9.Left = 1.712028!
        Me.Field9.Name = "Field9"
        Me.Field9.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field9.Text = "MULTI11"
        Me.Field9.Top = 3.427!
        Me.Field9.Width = 1.530556!
        'Field10
        Me.Field10.DataField = "MULTI12"
        Me.Field10.Height = 0.2618056!
        Me.Field10.Left = 0.1613328!
        Me.Field10.Name = "Field10"
        Me.Field10.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field10.Text = "MULTI12"
        Me.Field10.Top = 4.05!
        Me.Field10.Width = 1.490278!
        'Field11
        Me.Field11.DataField = "MULTI13"
        Me.Field11.Height = 0.2618056!
        Me.Field11.Left = 1.712028!
        Me.Field11.Name = "Field11"
        Me.Field11.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field11.Text = "MULTI13"
        Me.Field11.Top = 4.05!
        Me.Field11.Width = 1.530556!
        'Text60
        Me.Text60.Height = 0.1666667!
        Me.Text60.HyperLink = Nothing
        Me.Text60.Left = 4.500029!
        Me.Text60.Name = "Text60"
        Me.Text60.Style = "background-color: White; color: Black; font-size: 7pt; text-align: center"
        Me.Text60.Text = "Other"
        Me.Text60.Top = 4.615!
        Me.Text60.Width = 0.5!
        'Line3
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.1000279!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 2.476!
        Me.Line3.Width = 3.159307!
        Me.Line3.X1 = 0.1000279!
        Me.Line3.X2 = 3.259335!
        Me.Line3.Y1 = 2.476!
        Me.Line3.Y2 = 2.476!
        'Line1
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.097!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.575!
        Me.Line1.Width = 7.791669!
        Me.Line1.X1 = 0.097!
        Me.Line1.X2 = 7.888669!
        Me.Line1.Y1 = 1.575!
        Me.Line1.Y2 = 1.575!
        'Line6
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.1006672!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 4.367584!
        Me.Line6.Width = 7.770835!
        Me.Line6.X1 = 0.1006672!
        Me.Line6.X2 = 7.871502!
        Me.Line6.Y1 = 4.367584!
        Me.Line6.Y2 = 4.367584!
        'Line11
        Me.Line11.Height = 0.5687499!
        Me.Line11.Left = 0.8541395!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 4.600917!
        Me.Line11.Width = 0.0!
        Me.Line11.X1 = 0.8541395!
        Me.Line11.X2 = 0.8541395!
        Me.Line11.Y1 = 4.600917!
        Me.Line11.Y2 = 5.169667!
        'Line2
        Me.Line2.Height = 0.5791659!
        Me.Line2.Left = 3.020807!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 4.590501!
        Me.Line2.Width = 0.0!
        Me.Line2.X1 = 3.020807!
        Me.Line2.X2 = 3.020807!
        Me.Line2.Y1 = 4.590501!
        Me.Line2.Y2 = 5.169667!
        'Line14
        Me.Line14.Height = 0.5791659!
        Me.Line14.Left = 5.175668!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 4.590501!
        Me.Line14.Width = 0.0!
        Me.Line14.X1 = 5.175668!
        Me.Line14.X2 = 5.175668!
        Me.Line14.Y1 = 4.590501!
        Me.Line14.Y2 = 5.169667!
        'Line15
        Me.Line15.Height = 0.5791659!
        Me.Line15.Left = 6.767029!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 4.581!
        Me.Line15.Width = 0.0!
        Me.Line15.X1 = 6.767029!
        Me.Line15.X2 = 6.767029!
        Me.Line15.Y1 = 4.581!
        Me.Line15.Y2 = 5.160166!
        'Line16
        Me.Line16.Height = 0.5791659!
        Me.Line16.Left = 7.250029!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 4.581!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 7.250029!
        Me.Line16.X2 = 7.250029!
        Me.Line16.Y1 = 4.581!
        Me.Line16.Y2 = 5.160166!
        'Line17
        Me.Line17.Height = 0.0!
        Me.Line17.Left = 0.104!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 5.168!
        Me.Line17.Width = 7.775835!
        Me.Line17.X1 = 0.104!
        Me.Line17.X2 = 7.879835!
        Me.Line17.Y1 = 5.168!
        Me.Line17.Y2 = 5.168!
        'Line7
        Me.Line7.Height = 3.692584!
        Me.Line7.Left = 3.256918!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.675!
        Me.Line7.Width = 0.0001111031!
        Me.Line7.X1 = 3.257029!
        Me.Line7.X2 = 3.256918!
        Me.Line7.Y1 = 0.675!
        Me.Line7.Y2 = 4.367584!
        'Line18
        Me.Line18.Height = 0.5791659!
        Me.Line18.Left = 3.896502!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 4.590501!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 3.896502!
        Me.Line18.X2 = 3.896502!
        Me.Line18.Y1 = 4.590501!
        Me.Line18.Y2 = 5.169667!
        'Box3Top
        Me.Box3Top.Height = 0.0!
        Me.Box3Top.Left = 0.101!
        Me.Box3Top.LineWeight = 0.0!
        Me.Box3Top.Name = "Box3Top"
        Me.Box3Top.Top = 0.6760001!
        Me.Box3Top.Width = 7.775!
        Me.Box3Top.X1 = 0.101!
        Me.Box3Top.X2 = 7.876!
        Me.Box3Top.Y1 = 0.6760001!
        Me.Box3Top.Y2 = 0.6760001!
        'Box3Left
        Me.Box3Left.Height = 4.48501!
        Me.Box3Left.Left = 0.09900001!
        Me.Box3Left.LineWeight = 0.0!
        Me.Box3Left.Name = "Box3Left"
        Me.Box3Left.Top = 0.68!
        Me.Box3Left.Width = 0.0!
        Me.Box3Left.X1 = 0.09900001!
        Me.Box3Left.X2 = 0.09900001!
        Me.Box3Left.Y1 = 0.68!
        Me.Box3Left.Y2 = 5.16501!
        'Box3Right
        Me.Box3Right.Height = 4.48962!
        Me.Box3Right.Left = 7.882029!
        Me.Box3Right.LineWeight = 0.0!
        Me.Box3Right.Name = "Box3Right"
        Me.Box3Right.Top = 0.6760001!
        Me.Box3Right.Width = 0.0003061295!
        Me.Box3Right.X1 = 7.882029!
        Me.Box3Right.X2 = 7.882335!
        Me.Box3Right.Y1 = 0.6760001!
        Me.Box3Right.Y2 = 5.16562!
        'Line23
        Me.Line23.Height = 0.5791659!
        Me.Line23.Left = 4.370113!
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 4.590501!
        Me.Line23.Width = 0.0!
        Me.Line23.X1 = 4.370113!
        Me.Line23.X2 = 4.370113!
        Me.Line23.Y1 = 4.590501!
        Me.Line23.Y2 = 5.169667!
        'Line24
        Me.Line24.Height = 0.0!
        Me.Line24.Left = 3.258029!
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 0.942!
        Me.Line24.Width = 4.624166!
        Me.Line24.X1 = 3.258029!
        Me.Line24.X2 = 7.882195!
        Me.Line24.Y1 = 0.942!
        Me.Line24.Y2 = 0.942!
        'Line4
        Me.Line4.Height = 0.0004171133!
        Me.Line4.Left = 4.773029!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.263583!
        Me.Line4.Width = 3.093665!
        Me.Line4.X1 = 4.773029!
        Me.Line4.X2 = 7.866694!
        Me.Line4.Y1 = 1.264!
        Me.Line4.Y2 = 1.263583!
        'Line25
        Me.Line25.Height = 0.64325!
        Me.Line25.Left = 4.777029!
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 0.932!
        Me.Line25.Width = 8.296967E-05!
        Me.Line25.X1 = 4.777029!
        Me.Line25.X2 = 4.777112!
        Me.Line25.Y1 = 0.932!
        Me.Line25.Y2 = 1.57525!
        'Line5
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 3.257029!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.847!
        Me.Line5.Width = 4.630665!
        Me.Line5.X1 = 3.257029!
        Me.Line5.X2 = 7.887694!
        Me.Line5.Y1 = 1.847!
        Me.Line5.Y2 = 1.847!
        'Line26
        Me.Line26.Height = 0.0!
        Me.Line26.Left = 0.1010279!
        Me.Line26.LineWeight = 1.0!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 3.101!
        Me.Line26.Width = 3.166667!
        Me.Line26.X1 = 0.1010279!
        Me.Line26.X2 = 3.267695!
        Me.Line26.Y1 = 3.101!
        Me.Line26.Y2 = 3.101!
        'Line9
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 0.1010279!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 3.699!
        Me.Line9.Width = 3.166667!
        Me.Line9.X1 = 0.1010279!
        Me.Line9.X2 = 3.267695!
        Me.Line9.Y1 = 3.699!
        Me.Line9.Y2 = 3.699!
        'Line27
        Me.Line27.Height = 1.552751!
        Me.Line27.Left = 1.687028!
        Me.Line27.LineWeight = 1.0!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 2.819!
        Me.Line27.Width = 0.0004450083!
        Me.Line27.X1 = 1.687028!
        Me.Line27.X2 = 1.687473!
        Me.Line27.Y1 = 2.819!
        Me.Line27.Y2 = 4.371751!
        'Line37
        Me.Line37.Height = 0.0!
        Me.Line37.Left = 0.1041395!
        Me.Line37.LineWeight = 1.0!
        Me.Line37.Name = "Line37"
        Me.Line37.Top = 4.580084!
        Me.Line37.Width = 7.770834!
        Me.Line37.X1 = 0.1041395!
        Me.Line37.X2 = 7.874974!
        Me.Line37.Y1 = 4.580084!
    End Sub

End Class
