Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' No piece held the designer's InitializeComponent, which New calls. This one creates each declared section and
    ''' control, in the order the report formats them: "section=group field|control=data field ...". A control
    ''' sits in the first section whose handlers use it (the label slots in grpFooterShipmentID_B, where SetLabels
    ''' finds them by name); a text box is bound to the column its name carries.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim strLayout() As String = {
            "ReportHeader1|",
            "grpHeaderShipmentID_A=ShipmentID|Line17 imgUPArrow1 imgUpArrow2 lineFooterShipmentID1 Line37 Line26 Line43 txtUNNum7=UNNum" &
                " lblAddressPlacement txtRegType7=RegType txtUPSLabelVisible=UPSLabelVisible" &
                " txtBurstStrengthVisible=BurstStrengthVisible txtBurstStrength2Visible=BurstStrength2Visible" &
                " txtNonBulkVisible=NonBulkVisible txtTotalGrossWeightVisible=TotalGrossWeightVisible" &
                " txtOverPackVisible=OverPackVisible txtExceptionVisible=ExceptionVisible txtCustomerInfo=NewCustomer" &
                " txtOverPack txtException=Exception txtNonBulk=NonBulk lblBurstStrength lblUPSLabel lblTo1" &
                " lblBurstStrength2 txtTotalGrossWeight=TotalGrossWeight lblFrom1 Line3 Line4 Line6 Line1 Line2" &
                " Line13 Line14 txtCustomerInfoVisible=CustomerInfoVisible Line4Section13Section11 Line18 Line34" &
                " Line31 lblFrom2 lblTo2 Shape1 txtDrumTop",
            "grpHeaderShipmentID_B=ShipmentID|txtRadioActiveLabel=RadioActiveLabel txtAirEligibleVisible=AirEligibleVisible" &
                " txtEXPECTED=Expected",
            "grpHeaderChemicalID_A=ChemicalID|imgBlankDiamond txtLimitsAndConditions1=LimitsAndConditions EXPECTED3=Expected" &
                " ShipmentCount3=ShipmentCount ModeNum2=ModeNum txtUNNum1=UNNum SHIP17321=SHIP1732" &
                " txtBoxWeight1=BoxWeight txtClass2=Class txtRegType2=RegType LTDQTY1=LTDQTY boxExplosiveID1" &
                " txtExplosiveID1=ExplosiveID txtExplosive1=Explosive txtLithium" &
                " txtNoShippingPapers=NoShippingPapers txtNoShippingPapers1=NoShippingPapers" &
                " txtChemicalID2=ChemicalID txtRQ=RQ txtExceptions2=Exceptions txt202 txtBulkShip202=BulkShip" &
                " txtNonBulk202=NonBulk imgUN3245 imgExWeight1 txtExWeight1=ExWeight boxORMD1 lblORMD1 lblAir1" &
                " lblResponsible1 txtEmployeeName1=EmployeeName txtCompanyPhone1=CompanyPhone txtUNNum2=UNNum" &
                " txtA144 txtHazmatID=HazmatID txtPSName1=PSName ModeNum1=ModeNum txtLTDQTY1=LTDQTY" &
                " txtNonSpillableBattery txtShipExc3=ShipExc",
            "grpHeaderChemicalID_B=ChemicalID|txtHazmatID1=HazmatID txtBulkShip=BulkShip txtExceptions=Exceptions txtNonBulk2=NonBulk" &
                " txtSHIP17321=SHIP1732 txtRegType3=RegType txtAirCargo1=AirCargo txtShipNonBulk1=ShipNonBulk" &
                " txtSHIP173131=SHIP17313 txtShipExc1=ShipExc txtBulkShip1=BulkShip" &
                " txtIMOInstruction=IMOInstruction txtExceptions1=Exceptions lbl17325 txtNonBulk1=NonBulk" &
                " txtLimitsAndConditions=LimitsAndConditions txtUNNum3=UNNum txtPSName=PSName" &
                " txtShipmentCount4=ShipmentCount txtEXPECTED4=Expected txtChemicalID4=ChemicalID TextBox3",
            "grpHeaderChemicalID_C=ChemicalID|txtLithium2 txtChemicalID=ChemicalID txt202_2 txtBulkShip202_2=BulkShip txtNonBulk202_2=NonBulk" &
                " imgUN32451 imgExWeight txtExWeight=ExWeight txtRQ1=RQ Class1=Class txtInhaleHazard=InhaleHazard" &
                " txtHazardZone=HazardZone txtRADIOLABELTYPE=RADIOLABELTYPE boxExplosiveID lblTransportIndex" &
                " imgTransport boxORMD txtExplosive=Explosive txtRegType1=RegType txtUNNum=UNNum lblORMD" &
                " lblResponsible txtEmployeeName=EmployeeName txtCompanyPhone=CompanyPhone txtBoxWeight=BoxWeight" &
                " lblAir txtExplosiveID=ExplosiveID lblContents txtCheckRadioQuantity txtRadioNuclide lblActivity" &
                " txtTransport imgBlankDiamond1 txtUNNum4=UNNum txtA1442 txtHazmatID2=HazmatID" &
                " txtNonSpillableBattery1 txtShipExc2=ShipExc",
            "grpHeaderChemicalID_D=ChemicalID|EXPECTED1=Expected ShipmentCount1=ShipmentCount txtChemicalID6=ChemicalID",
            "grpHeaderChemicalID_E=ChemicalID|txtClass1=Class txtEXPECTED3=Expected txtClassLabel txtSubsidiaryLabel1=SubsidiaryLabel",
            "grpHeaderChemicalID_F=ChemicalID|UNNum1=UNNum Picture1 txtRegType8=RegType picEmpty txtShipExc4=ShipExc",
            "Detail|Line15 Line16 txtEXPECTED1=Expected txtShipmentCount=ShipmentCount lineFooterShipmentID2" &
                " lineFooterShipmentID3 Line38 Line39" &
                " txtUseAirEligibility=UseAirEligibility txtInhaleHazard1=InhaleHazard Line28 Line29 Line30" &
                " CompanyName1=CompanyName TextBox2 Line24 Line25 Line41 Line42 txtTotalPackage" &
                " txtLithiumSize=LithiumSize txtTotalPackage2 txtLithiumSize2=LithiumSize" &
                " txtLithiumPosition=LithiumPosition txtLithiumPosition2=LithiumPosition" &
                " txtNoShippingPapers2=NoShippingPapers txtLithiumType=LithiumType txtLithiumType2=LithiumType" &
                " Picture2 Text37 Text41 Text46 Text47 Text48 Text49 Picture3 Text51" &
                " txtUSEIDLABELLTDQTY=USEIDLABELLTDQTY txtBulkShip3=BulkShip txtLithiumType3=LithiumType Picture12" &
                " txtCompanyInfo=NewCompany Line6Section13Section11 Line2Section13Section11 Line5" &
                " txtExtendedDesc=ExtendedDesc txtModeNum=ModeNum txtUPSPackLimit=UPSPackLimit Label26" &
                " txtRadioActive173=RadioActive173 Line35 Line36 EXPECTED2=Expected ShipmentCount2=ShipmentCount" &
                " Line32 Line33 Line27 txtModeNum3=ModeNum",
            "grpFooterChemicalID_F|",
            "grpFooterChemicalID_E|",
            "grpFooterChemicalID_D|",
            "grpFooterChemicalID_C|",
            "grpFooterChemicalID_B|",
            "grpFooterChemicalID_A|",
            "grpFooterShipmentID_B|RegType1=RegType txtInhaleHazard2=InhaleHazard txtHazardZone2=HazardZone lblInhalationHazard" &
                " txtHazardZone1=HazardZone txtUNNum5=UNNum txtModeID=ModeID txtCustomerCountry=Country" &
                " txtCompanyCountry=CompanyCountry Label1 Label2 txtPackGroup=PackGroup txtKeepUpright" &
                " txtKeepUprightText txtBulkShip202_3=BulkShip txtNonBulk202_3=NonBulk txtModeNum4=ModeNum" &
                " txtChemicalID5=ChemicalID txtReverseLogistics Label3" &
                " imgLabel1 txtLabel1=Label1 imgLabel2 imgLabel3 imgLabel4 imgLabel5 imgLabel6 imgLabel7 imgLabel8" &
                " imgLabel9 txtLabel2=Label2 txtLabel3=Label3 txtLabel4=Label4 txtLabel5=Label5 txtLabel6=Label6" &
                " txtLabel7=Label7 txtLabel8=Label8 txtLabel9=Label9 txtRADIOLABELTYPE1=RADIOLABELTYPE" &
                " txtRADIOLABELTYPE2=RADIOLABELTYPE txtRADIOLABELTYPE3=RADIOLABELTYPE" &
                " txtRADIOLABELTYPE4=RADIOLABELTYPE txtRADIOLABELTYPE5=RADIOLABELTYPE txtLabelClass1 txtLabelClass2" &
                " txtLabelClass3 txtLabelClass4 txtLabelClass5 txtLabelClass6 txtLabelClass7 txtLabelClass8" &
                " txtLabelClass9 txtPGIII1 txtPGIII2 txtPGIII3 txtLTDQTYY1 txtLTDQTYY2 txtLTDQTYY3 txtLTDQTYY4" &
                " txtLTDQTYY6 txtLTDQTYY7 txtLTDQTYY8 txtLTDQTYY9 txtLTDQTYY5",
            "grpFooterShipmentID_A|txtNoShippingPapers3=NoShippingPapers lblOverPacked2 boxOverPack2 imgEnvHaz" &
                " txtOverPackID=OverPackID imgLithiumBattery txtCargoShipment=CargoShipment boxEmerBox lblEmerText" &
                " txtModeNum2=ModeNum txtHazmatID3=HazmatID lblOverPack txtExceptionsLabel txt17325" &
                " txtIMOInstructions txt1734 imgBioHazard txtShipmentCantExceed txt17313 txtBulkBox imgCAO" &
                " imgMagMaterial lblOverPacked txtNonBulkLabel=NonBulkLabel imgUNNum txtRadioActiveGrossMass" &
                " lblLabelOpposite imgKeepAwayFromHeat txtEXPECTED2=Expected txtSHIP1732=SHIP1732" &
                " txtSHIP17313=SHIP17313 txtLTDQTY=LTDQTY txtOverPacked=OverPacked txtClass=Class" &
                " txtGrossWeight=GrossWeight txtRegType=RegType txtAirCargo=AirCargo txtShipNonBulk=ShipNonBulk" &
                " txtShipExc=ShipExc txtShipmentCount2=ShipmentCount boxBulkBox imgCryoLiquid lblShipping173_301" &
                " txtChemicalID3=ChemicalID txtUNNum8=UNNum txtCompanyPhone2=CompanyPhone TextBox1",
            "ReportFooter1|"}
        For Each strLine In strLayout
            Dim strHead() As String = Split(Split(strLine, "|")(0), "=")
            Dim objSection As GrapeCity.ActiveReports.SectionReportModel.Section = NewMember(strHead(0))
            If UBound(strHead) > 0 Then CType(objSection, GrapeCity.ActiveReports.SectionReportModel.GroupHeader).DataField = strHead(1)
            For Each strControl In Split(Trim(Split(strLine, "|")(1)), " ")
                If strControl = "" Then Continue For
                Dim strPair() As String = Split(strControl, "=")
                Dim objControl As GrapeCity.ActiveReports.SectionReportModel.ARControl = NewMember(strPair(0))
                If UBound(strPair) > 0 Then objControl.DataField = strPair(1)
                objSection.Controls.Add(objControl)
            Next
            Me.Sections.Add(objSection)
        Next
    End Sub

    ''' <summary>
    ''' Creates the object for the property named v_strName and stores it on this report, so
    ''' InitializeComponent can build every section and control from its name alone. A name that
    ''' matches no property makes GetProperty return Nothing, and the next line then throws.
    ''' </summary>
    Private Function NewMember(ByVal v_strName As String) As Object
        Dim objProperty = GetType(ThreeDBox).GetProperty(v_strName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
        ' The property's type must have a public parameterless constructor.
        NewMember = Activator.CreateInstance(objProperty.PropertyType)
        ' This is a late-bound assignment, since the result is typed Object.
        NewMember.Name = v_strName
        objProperty.SetValue(Me, NewMember)
    End Function
End Class
