Imports CommonSystem

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Friend WithEvents lets any code in the same assembly reach this control and lets methods
    ''' bind to its events with Handles. Assigning a new control to such a field moves those Handles
    ''' bindings to the new object and drops them from the old one. Until a control is assigned, the
    ''' field is Nothing.
    ''' </summary>
    Friend WithEvents txtRadioActiveLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Line15 to Line17 are one of several runs of three consecutively numbered Line fields, with
    ''' others at Line24 to Line26, Line28 to Line30, Line37 to Line39 and Line41 to Line43.
    ''' Declaration order here says nothing about which section holds each line.
    ''' </summary>
    Friend WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' txtEXPECTED1 and the unnumbered txtEXPECTED are different fields, so a change to one does
    ''' not reach the other.
    ''' </summary>
    Friend WithEvents txtEXPECTED1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtShipmentCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtAirEligibleVisible and txtUseAirEligibility are two distinct TextBox fields despite the
    ''' shared subject in their names, so each must be set on its own.
    ''' </summary>
    Friend WithEvents txtAirEligibleVisible As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This is a GroupFooter section, not a control placed on one. In a SectionReport a group
    ''' footer prints after the detail rows of its group. The letter suffix is part of the field
    ''' name only.
    ''' </summary>
    Friend WithEvents grpFooterShipmentID_B As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' Visual Basic identifiers ignore case, so a new field named imgUpArrow1 would clash with
    ''' imgUPArrow1 and not compile. This applies to every name here whose casing differs from
    ''' another's.
    ''' </summary>
    Friend WithEvents imgUPArrow1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' imgUpArrow2 is a Picture control, like imgUPArrow1, and the two names differ in more than
    ''' their number. Check the exact casing when editing one of them.
    ''' </summary>
    Friend WithEvents imgUpArrow2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' The three lineFooterShipmentID fields are declared in the order 2, 1, 3, so the trailing
    ''' number is part of each name and does not follow declaration order.
    ''' </summary>
    Friend WithEvents lineFooterShipmentID2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents lineFooterShipmentID1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents lineFooterShipmentID3 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' txtEXPECTED carries no number, so do not treat it as the first of the numbered txtEXPECTED
    ''' fields.
    ''' </summary>
    Friend WithEvents txtEXPECTED As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The imgLabel, txtLabel, txtLabelClass and txtLTDQTYY sets each run 1 to 9.
    ''' txtRADIOLABELTYPE1 to txtRADIOLABELTYPE5 sit beside an unnumbered txtRADIOLABELTYPE.
    ''' Declaration order does not follow the number, since txtLTDQTYY5 is declared after
    ''' txtLTDQTYY9.
    ''' </summary>
    Friend WithEvents imgLabel1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' txtLabel1 shares its number with imgLabel1 and txtLabelClass1. Every member of these sets is
    ''' a separate field rather than an array element, so code that works through them by number
    ''' must name each field or look each control up.
    ''' </summary>
    Friend WithEvents txtLabel1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents imgLabel2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents imgLabel3 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents imgLabel4 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents imgLabel5 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents imgLabel6 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents imgLabel7 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents imgLabel8 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents imgLabel9 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents txtLabel2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabel3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabel4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabel5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabel6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabel7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabel8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabel9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRADIOLABELTYPE1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRADIOLABELTYPE2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRADIOLABELTYPE3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRADIOLABELTYPE4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRADIOLABELTYPE5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabelClass1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabelClass2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabelClass3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabelClass4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabelClass5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabelClass6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabelClass7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabelClass8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLabelClass9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' RegType1 and txtRegType1 are separate controls. EXPECTED1 through EXPECTED3 and txtEXPECTED1
    ''' through txtEXPECTED4 are separate too. So are LTDQTY1 and txtLTDQTY1, SHIP17321 and
    ''' txtSHIP17321, and ModeNum1 or ModeNum2 and the txtModeNum fields. A prefix alone tells each
    ''' pair apart, so edits must name the exact field.
    ''' </summary>
    Friend WithEvents RegType1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtInhaleHazard2 and txtHazardZone2 are declared before txtInhaleHazard1 and txtHazardZone1,
    ''' which again shows that the number is part of the name and not a position.
    ''' </summary>
    Friend WithEvents txtInhaleHazard2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHazardZone2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' lblInhalationHazard is declared as a Label, not a TextBox, so code that treats it as a
    ''' TextBox will not compile against this field.
    ''' </summary>
    Friend WithEvents lblInhalationHazard As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Section fields here are headers and footers with letter suffixes. ChemicalID has headers A,
    ''' E and F and footers D, E and F, and ShipmentID has footer B. A header and a footer with the
    ''' same letter are still two separate fields.
    ''' </summary>
    Friend WithEvents grpHeaderChemicalID_A As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' imgBlankDiamond is a Picture control, so it holds an image rather than text.
    ''' </summary>
    Friend WithEvents imgBlankDiamond As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' txtLimitsAndConditions1 is a single TextBox field whose number is part of its name.
    ''' </summary>
    Friend WithEvents txtLimitsAndConditions1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents EXPECTED3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ShipmentCount3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line37 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line38 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line39 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' ModeNum2, txtModeNum2 and txtModeID are three separate TextBox fields. Matching the number
    ''' alone does not identify which one an edit should touch.
    ''' </summary>
    Friend WithEvents ModeNum2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUseAirEligibility As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The txtUNNum fields are numbered 1, 5 and 7, and UNNum1 is a further field without the txt
    ''' prefix. Code must not assume the numbers run without gaps.
    ''' </summary>
    Friend WithEvents txtUNNum1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents SHIP17321 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBoxWeight1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtClass2, txtClass1 and txtClassLabel are three distinct TextBox fields.
    ''' </summary>
    Friend WithEvents txtClass2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The RegType fields use the numbers 1, 2 and 7, and only txtRegType2 and txtRegType7 carry
    ''' the txt prefix.
    ''' </summary>
    Friend WithEvents txtRegType2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents LTDQTY1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' boxExplosiveID1 is a Shape, while txtExplosiveID1 and txtExplosive1 are two different
    ''' TextBoxes whose names differ only by ID.
    ''' </summary>
    Friend WithEvents boxExplosiveID1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents txtExplosiveID1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtExplosive1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtInhaleHazard1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHazardZone1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line28 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line29 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line30 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents EXPECTED1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ShipmentCount1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Like the other GroupFooter fields, this is a report section, so it holds controls rather
    ''' than showing a value itself.
    ''' </summary>
    Friend WithEvents grpFooterChemicalID_D As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents grpHeaderChemicalID_E As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' CompanyName1 lacks the txt prefix, unlike txtCompanyCountry, although both are TextBox
    ''' fields.
    ''' </summary>
    Friend WithEvents CompanyName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' TextBox2 is named only after its type and a number, so the name gives no hint of its
    ''' content.
    ''' </summary>
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtClass1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEXPECTED3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents grpFooterChemicalID_E As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents grpHeaderChemicalID_F As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents UNNum1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line41 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line42 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line43 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents grpFooterChemicalID_F As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' txtLithium, txtLithiumSize, txtTotalPackage and txtLithiumPosition each come as an
    ''' unnumbered field and a 2 field. txtLithiumType also has a 3 field, so the sets are not all
    ''' the same size.
    ''' </summary>
    Friend WithEvents txtLithium As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLithium2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTotalPackage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLithiumSize As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTotalPackage2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLithiumSize2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLithiumPosition As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLithiumPosition2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtNoShippingPapers has an unnumbered field plus fields 1, 2 and 3, making four controls in
    ''' all. The unnumbered one is not the same as txtNoShippingPapers1.
    ''' </summary>
    Friend WithEvents txtNoShippingPapers As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNoShippingPapers1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNoShippingPapers2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLithiumType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtLithiumType2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNoShippingPapers3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtChemicalID2 is declared before txtChemicalID, and the two are separate fields.
    ''' </summary>
    Friend WithEvents txtChemicalID2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtChemicalID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtUNNum5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' lblOverPacked2 is a Label and boxOverPack2 is a Shape, and their names are spelled
    ''' differently. txtOverPackID, declared further down, is a third, separate field.
    ''' </summary>
    Friend WithEvents lblOverPacked2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents boxOverPack2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents txtUNNum7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' imgEnvHaz is a Picture. Picture1, Picture2, Picture3 and Picture12 are also Pictures, named
    ''' only by type and number.
    ''' </summary>
    Friend WithEvents imgEnvHaz As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents Picture2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' txtClassLabel and txtSubsidiaryLabel1 are TextBoxes despite the word Label in their names.
    ''' </summary>
    Friend WithEvents txtClassLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtSubsidiaryLabel1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtPGIII1, txtPGIII2 and txtPGIII3 are three separate fields, declared in two places in this
    ''' list.
    ''' </summary>
    Friend WithEvents txtPGIII1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtModeID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtCustomerCountry and txtCompanyCountry are distinct TextBoxes, so setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Friend WithEvents txtCustomerCountry As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCompanyCountry As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPGIII2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPGIII3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' lblAddressPlacement is a Label, so code must treat it as a Label rather than a TextBox.
    ''' </summary>
    Friend WithEvents lblAddressPlacement As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Text37, Text41 and Text46 to Text51 are declared as Label, not TextBox, despite the Text
    ''' prefix. Label1 and Label2 are Labels as well.
    ''' </summary>
    Friend WithEvents Text37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text46 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text47 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text48 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Text49 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Picture3 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents Text51 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtRegType7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' In a SectionReport the report header prints once before any group or detail content, and the
    ''' report footer prints once after all of it.
    ''' </summary>
    Friend WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' txtUSEIDLABELLTDQTY is a single TextBox field that is separate from LTDQTY1 and the other
    ''' LTDQTY fields.
    ''' </summary>
    Friend WithEvents txtUSEIDLABELLTDQTY As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtRQ and txtRQ1 are separate fields, so an edit must name the one it means.
    ''' </summary>
    Friend WithEvents txtRQ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPackGroup As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtExceptions2 is the only Exceptions field in this list, and it carries the number 2.
    ''' </summary>
    Friend WithEvents txtExceptions2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txt202 and txt202_2 use an underscore before their number, as do txtBulkShip202_2 and
    ''' txtNonBulk202_3, while txtBulkShip3 has no 202 and is a separate name.
    ''' </summary>
    Friend WithEvents txt202 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txt202_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBulkShip202 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNonBulk202 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBulkShip3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBulkShip202_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNonBulk202_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtKeepUpright and txtKeepUprightText are two separate TextBoxes.
    ''' </summary>
    Friend WithEvents txtKeepUpright As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKeepUprightText As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBulkShip202_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNonBulk202_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtOverPackID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' imgLithiumBattery is a Picture and sits apart from the lithium TextBox fields declared
    ''' above.
    ''' </summary>
    Friend WithEvents imgLithiumBattery As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents txtLithiumType3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtCargoShipment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' boxEmerBox is a Shape and lblEmerText is a Label. Each is its own field, so moving or hiding
    ''' one does not affect the other.
    ''' </summary>
    Friend WithEvents boxEmerBox As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents lblEmerText As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' imgUN3245 and imgUN32451 differ only by a trailing 1, and both are Pictures.
    ''' </summary>
    Friend WithEvents imgUN3245 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents imgUN32451 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents txtModeNum2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' imgExWeight1 and imgExWeight are declared as Shape, unlike every other img field in this
    ''' class, all of which are Picture. Picture members do not apply to them.
    ''' </summary>
    Friend WithEvents imgExWeight1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents txtExWeight1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents imgExWeight As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents txtExWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The txtHazmatID fields are numbered 1 and 3, so code must not assume a 2 exists.
    ''' </summary>
    Friend WithEvents txtHazmatID1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHazmatID3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtRQ1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Picture12 As GrapeCity.ActiveReports.SectionReportModel.Picture

    ''' <summary>
    ''' Nothing until a caller assigns it. Any member access through it before that raises
    ''' NullReferenceException.
    ''' </summary>
    Public Sys As clsSystem
    ''' <summary>
    ''' These IDs are public fields with no validation in this declaration. Each starts at 0 until
    ''' assigned, and nothing here rejects zero, negative or repeated values.
    ''' </summary>
    Public ShipmentID As Long
    ''' <summary>
    ''' PackageID is a Long, the same type as ShipmentID.
    ''' </summary>
    Public PackageID As Long
    ''' <summary>
    ''' Public and separate from the private m_blnShowLTDQTYLabel, so setting one leaves the other
    ''' unchanged. Starts False.
    ''' </summary>
    Public blnUseLTDQty As Boolean
    ''' <summary>
    ''' Starts as Box, the zero member of ReportTypeType, until a caller assigns it.
    ''' </summary>
    Public ReportType As ReportTypeType
End Class
