Imports Haz_Shipment

''' <summary>
''' 007's shipment rules and services on rows made here: company 'T007' (its customer 'T007C', shipments, packages and
''' materials under CompanyID 'T007'), against the HazShipper and HAZMAT databases and their seeded 49-CFR data.
''' </summary>
Public Class HazShipmentTests

    ''' <summary>
    ''' Deletes every row these tests create, by company T007 and by the fixed test IDs. It runs at
    ''' the start of MakeShipment and in each Finally, so every test begins and ends with no T007
    ''' data.
    ''' </summary>
    Private Shared Sub Cleanup(ByVal Sys As clsSystem)
        For Each strTable As String In {"Shipments", "ShipPackage", "ShipPackage_audit", "ShipChemical", "ShipOverPack", "Customers", "Company", "OuterPackaging", "InnerPackaging"}
            Sys.objCommonDB.ExecuteSQL("DELETE FROM " & strTable & " WHERE CompanyID = 'T007'")
        Next
        ' These rows are keyed by fixed test IDs rather than CompanyID, so they are removed by
        ' those IDs.
        Sys.objCommonDB.ExecuteSQL("DELETE FROM Modes WHERE ModeID = 7051")
        Sys.objCommonDB.ExecuteSQL("DELETE FROM Units WHERE Abbreviation = 'T7L'")
        Sys.objCommonDB.ExecuteSQL("DELETE FROM Certification WHERE CertID = 7007")
        Sys.objCommonDB.ExecuteSQL("DELETE FROM HazShipper_Import WHERE CustomerID = 'T007C'")
        ' HazmatMode and Conversions are in the HAZMAT database, so they are reached through
        ' objHazCommonDB, not objCommonDB.
        Sys.objHazCommonDB.ExecuteSQL("DELETE FROM HazmatMode WHERE ModeID = 7051")
        Sys.objHazCommonDB.ExecuteSQL("DELETE FROM Conversions WHERE UnitUnit = 'T7LL'")
    End Sub

    ''' <summary>A company and customer in the USA, its packaging, and one shipment of acetone (1 L in a glass bottle in a 4G box) by its own truck mode 7051.</summary>
    Private Shared Function MakeShipment(ByVal Sys As clsSystem) As Long
        Dim ValidShip As New clsValidShip
        ' Cleaning first stops inserts with fixed keys, such as mode 7051 or pack 7001, from
        ' colliding with leftovers.
        Cleanup(Sys)
        With Sys.objCommonDB
            ' EODNumber 5 is the company book number that end of day stamps on its shipments and
            ' then advances to 6.
            .ExecuteSQL("INSERT INTO Company (CompanyID, Name, State, Country, EODStart, EODEnd, EODNumber) VALUES ('T007', 'T007 Chemicals', 'PA', 'USA', 1, 100, 5)")
            .ExecuteSQL("INSERT INTO Modes (RegType, ModeID, ModeNum, ModeDesc) VALUES (1, 7051, 5, 'T007 Truck')")
            ' The units abbreviation T7L exists only because of this row; setting the material to
            ' an unknown abbreviation makes ShipmentValidate fail with error 27.
            .ExecuteSQL("INSERT INTO Units (Abbreviation, Units, ToUnit) VALUES ('T7L', 'Litres', 'L')")
            .ExecuteSQL("INSERT INTO Customers (CompanyID, CustomerID, OrganizationName, State, Country, Inactive) VALUES ('T007', 'T007C', 'Acme Labs', 'OH', 'USA', 0)")
            .ExecuteSQL("INSERT INTO OuterPackaging (CompanyID, OuterPackID, OuterPack, OuterPapers, RegType, CFRCode, UNSpecBox, weight) VALUES ('T007', 7001, '4G', 'Fibreboard box', 1, '4G', 1, 30)")
            .ExecuteSQL("INSERT INTO InnerPackaging (CompanyID, InnerPackID, InnerPack, RegType, LimitType) VALUES ('T007', 'T7G', 'Glass', 1, 1)")
        End With
        Sys.objHazCommonDB.ExecuteSQL("INSERT INTO Conversions (UnitUnit, Factor, RegUnits) VALUES ('T7LL', 1, 'L')")
        With ValidShip
            .Sys = Sys
            .Shipment.RegType = 1
            .Shipment.ModeID = 7051
            .Shipment.CustomerID = "T007C"
            ' Saving assigns ShipmentID. The package and then the material take the IDs saved
            ' before them, so this save order is required.
            .Shipment.SaveShipment()
            .Package.ShipmentID = .Shipment.ShipmentID
            .Package.OuterQty = 1
            .Package.OuterPackID = 7001
            ' A package weight of 3 lbs exceeds the material's weight of 2. Dropping it to 1 makes
            ' ValidPackage fail with error 133.
            .Package.Weight = 3
            .Package.WeightType = "lbs"
            .Package.SavePackage()
            .Chemical.ShipmentID = .Shipment.ShipmentID
            .Chemical.PackageID = .Package.PackageID
            ' HazmatID 1 is the seeded material that the later checks see as UN1090, with hazard
            ' label and class 3.
            .Chemical.HazmatID = 1
            .Chemical.InnerPackID = "T7G"
            .Chemical.UnitsAbbr = "T7L"
            .Chemical.InnerQty = 1
            .Chemical.Qty = 1
            .Chemical.Weight = 2
            .Chemical.ShipNonBulk = True
            .Chemical.SaveChemical()
            Return .Shipment.ShipmentID
        End With
    End Function

    <Fact>
    Public Sub ValidShipmentAcceptsAGoodShipmentAndRefusesAForbiddenModeOrAnInactiveCustomer()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Dim strErrors As String = ""
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            ' The failure message adds the HazErrorNumber kept in Sys to the error text, to show
            ' which rule refused the shipment.
            Assert.True(HazShipperCommon.ValidShipment(Sys, lngShipmentID, strErrors), strErrors & Sys.Value("HazErrorNumber"))
            ' ValidShipment writes its verdict to Shipments.ValidShip, 1 for valid here and 0
            ' after a refusal.
            Assert.Equal(1, NC(ReadValue(Sys.objCommonDB, "SELECT ValidShip FROM Shipments WHERE ShipmentID = " & lngShipmentID)))
            ' Saving the material set its package's hazard label, which the 3D box and the labels print.
            Assert.Equal("3 3", ReadValue(Sys.objCommonDB, "SELECT CONCAT(Label1, ' ', Class1) FROM ShipPackage WHERE ShipmentID = " & lngShipmentID))

            ' Listing HazmatID 1 against mode 7051 in HazmatMode forbids the material on that
            ' mode. The error names the mode by its Modes description.
            Sys.objHazCommonDB.ExecuteSQL("INSERT INTO HazmatMode (RegType, ModeID, HazmatID) VALUES (1, 7051, 1)")
            Assert.False(HazShipperCommon.ValidShipment(Sys, lngShipmentID, strErrors))
            Assert.Contains("FORBIDDEN for T007 Truck", strErrors)
            Assert.Equal(0, NC(ReadValue(Sys.objCommonDB, "SELECT ValidShip FROM Shipments WHERE ShipmentID = " & lngShipmentID)))

            ' A customer marked inactive is refused with the same message as one that does not
            ' exist.
            Sys.objCommonDB.ExecuteSQL("UPDATE Customers SET Inactive = 1 WHERE CompanyID = 'T007'")
            Assert.False(HazShipperCommon.ValidShipment(Sys, lngShipmentID, strErrors))
            Assert.Contains("Customer does not exist", strErrors)
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub SeededShipment11GoesByUPSGroundAndRail()
        ' SHIPPER under the demo has no department, so the company's UPS book numbers are read.
        Dim ValidShip As New clsValidShip With {.Sys = NewSys("1", "SHIPPER")}
        Dim strErrors As String = ""
        With ValidShip
            ' Each seeded row, shipment, package and material 11, is loaded by setting its ID and
            ' then calling its Load method.
            .Shipment.ShipmentID = 11 : .Shipment.LoadShipment()
            .Package.PackageID = 11 : .Package.LoadPackage()
            .Chemical.ShipmentID = 11 : .Chemical.PackageID = 11 : .Chemical.ChemicalID = 11 : .Chemical.LoadChemical()
            ' Modes 6 and 4 are tried in turn on the same loaded rows. AndAlso skips
            ' ShipmentValidate once ValidShipment has already failed, and strErrors carries the
            ' reason.
            For Each intModeID As Integer In {6, 4}
                .Shipment.ModeID = intModeID
                Assert.True(.ValidShipment(strErrors) AndAlso .ShipmentValidate(strErrors), strErrors)
            Next
        End With
    End Sub

    <Fact>
    Public Sub TheShipmentScreenOpensAShipmentWithItsPackageAndMaterial()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Try
            ' ShipmentID is set before Init because Init loads the shipment it names into the
            ' screen.
            Dim ctlShipment As New ctlHaz_Shipment With {.Sys = Sys, .RegType = 1, .ShowTemplate = True}
            ctlShipment.ShipmentID = MakeShipment(Sys)
            Assert.True(ctlShipment.Init())
            ' Searches all nested child controls and takes the first match, throwing if there is
            ' none. The Object result lets the checks below reach control members late-bound.
            Dim Find As Func(Of String, Object) = Function(v_strName) ctlShipment.Controls.Find(v_strName, True)(0)
            Assert.Equal(1, Find("flxPackage").Rows.Count)
            Assert.Equal(1, Find("flxChemical").Rows.Count)
            Assert.Equal("T007C", Find("lkpCustomer").Value(False))
            ' The mode combo holds mode IDs as item data, so the selected item's data shows which
            ' mode was loaded.
            Assert.Equal(7051, NC(Find("cboModeID").ItemData(Find("cboModeID").ListIndex)))
            ctlShipment.Dispose()
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub ATemplateIsSavedFoundByNameAndCopiedIntoANewShipment()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            ' Saves a template copy of the shipment under the name "T007 Acetone", with its notes
            ' and customer.
            Assert.True(HazShipperCommon.SaveTemplate(Sys, 1, "T007 Acetone", lngShipmentID, "One litre", "T007C"))

            Dim lngTemplateID As Long = 0
            Dim strName As String = "T007 Ace"
            ' Given the partial name "T007 Ace", FillTemplateName completes it to the saved
            ' template's full name. It returns that template's ID through the ByRef argument.
            HazShipment.FillTemplateName(Sys, 1, lngTemplateID, strName)
            Assert.Equal("T007 Acetone", strName)
            ' The template is a new Shipments row, not the shipment it was made from.
            Assert.NotEqual(lngShipmentID, lngTemplateID)
            Assert.Equal("One litre", ReadValue(Sys.objCommonDB, "SELECT TemplateNotes FROM Shipments WHERE Template <> 0 AND ShipmentID = " & lngTemplateID))

            Dim lngPackageID As Long, lngChemicalID As Long
            ' CopyShipment returns the new shipment's ID. It fills lngPackageID and lngChemicalID
            ' with the IDs of the copied rows, and "PO 77" becomes the copy's UserField.
            Dim lngCopyID As Long = HazShipperCommonAll.CopyShipment(Sys, lngTemplateID, "", "", 0, "T007C", False, "PO 77", 0, 1, lngPackageID, lngChemicalID)
            Dim objCopy As New clsShipment With {.Sys = Sys, .ShipmentID = lngCopyID}
            Assert.True(objCopy.LoadShipment())
            Assert.False(objCopy.Template)
            Assert.Equal("PO 77", objCopy.UserField)
            ' The copy keeps mode 7051, and its description is read back from the Modes row.
            Assert.Equal(7051L, objCopy.ModeID)
            Assert.Equal("T007 Truck", objCopy.ModeDesc)
            ' Both the company and the customer are in the USA, which the copy reports as
            ' domestic.
            Assert.True(objCopy.Domestic)
            ' The copied UN1090 material must point at the copied package, not at the template's
            ' package.
            Assert.Equal(lngPackageID, NC(ReadValue(Sys.objCommonDB, "SELECT PackageID FROM ShipChemical WHERE UNNum = 'UN1090' AND ChemicalID = " & lngChemicalID)))
            Dim strErrors As String = ""
            Assert.True(HazShipperCommon.ValidShipment(Sys, lngCopyID, strErrors), strErrors)
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub APackageMayNotWeighLessThanItsContentsNorAMaterialLackItsUnits()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Dim strError As String = ""
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            Dim objValid As New clsValidShip
            ' Passing objValid makes ValidShipment load the shipment, package and material into
            ' it, so the rules can then be rerun on edited values without touching the database.
            HazShipperCommon.ValidShipment(Sys, lngShipmentID, strError, objValid)
            Assert.True(objValid.ValidPackage(strError), strError)

            objValid.Package.Weight = 1
            Assert.False(objValid.ValidPackage(strError))
            Assert.Equal(133, NC(Sys.Value("HazErrorNumber")))

            objValid.Package.Weight = 3
            ' XX has no Units row, which ShipmentValidate refuses with error 27.
            objValid.Chemical.UnitsAbbr = "XX"
            Assert.False(objValid.ShipmentValidate(strError))
            Assert.Equal(27, NC(Sys.Value("HazErrorNumber")))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub AMaterialsSubRiskLabelIsAddedToItsPackage()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Dim objValid As New clsValidShip
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            ' The literal "" goes to the ByRef error argument through a temporary variable, so any
            ' errors are discarded.
            HazShipperCommon.ValidShipment(Sys, lngShipmentID, "", objValid)
            ' Saving the material with sub-risk 8 fills the package's second label, while its
            ' first label stays 3.
            objValid.Chemical.SubRisk = 8
            objValid.Chemical.SaveChemical()
            Assert.Equal("3 8", ReadValue(Sys.objCommonDB, "SELECT CONCAT(Label1, ' ', Label2) FROM ShipPackage WHERE ShipmentID = " & lngShipmentID))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub EndOfDayPostsTheCertifiedShipmentsAndAdvancesTheBookNumber()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            ' Certification 7007 ties the test's own mode 7051 to RegType 1, which Init reads back
            ' with its name as Title.
            Sys.objCommonDB.ExecuteSQL("INSERT INTO Certification (CertID, CertName, ModeID, RegType, RegAll) VALUES (7007, 'T007 Truck', 7051, 1, 0)")
            ' The shipment is marked logged to the manifest under cert 7007, printed and not yet
            ' posted before end of day runs.
            Sys.objCommonDB.ExecuteSQL("UPDATE Shipments SET CertID = 7007, Log2Manifest = 1, CertPrinted = 1, Posted = 0 WHERE ShipmentID = " & lngShipmentID)
            Dim objCert As New clsCert With {.Sys = Sys, .CertID = 7007}
            objCert.Init()
            Assert.Equal(1, objCert.RegType)
            Assert.Equal("T007 Truck", objCert.Title)

            ' After the run the shipment is posted and carries "5-5", built from the company's
            ' book number 5. The company's number then becomes 6.
            ClientServerCode.EndOfDayProcessing49CFR(Sys, False, objCert, True)
            Assert.Equal(1, NC(ReadValue(Sys.objCommonDB, "SELECT Posted FROM Shipments WHERE ShipmentID = " & lngShipmentID)))
            Assert.Equal("5-5", ReadValue(Sys.objCommonDB, "SELECT EODNumber FROM Shipments WHERE ShipmentID = " & lngShipmentID))
            Assert.Equal(6, NC(ReadValue(Sys.objCommonDB, "SELECT EODNumber FROM Company WHERE CompanyID = 'T007'")))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub EndOfDayPostsOnlyTheSignedInCompanysShipments()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            ' A shipment of another company, T07X, given the explicit key 90073 as a parameter,
            ' must stay unposted.
            Sys.objCommonDB.ExecuteSQL("INSERT INTO Shipments (ShipmentID, CompanyID, RegType, Posted) VALUES (?, 'T07X', 1, 0)", 90073)
            HazShipperCommon.ProcessEndOfDay(Sys, 0)
            Assert.Equal(1, NC(ReadValue(Sys.objCommonDB, "SELECT Posted FROM Shipments WHERE ShipmentID = " & lngShipmentID)))
            Assert.Equal(0, NC(ReadValue(Sys.objCommonDB, "SELECT Posted FROM Shipments WHERE ShipmentID = 90073")))
        Finally
            ' Cleanup only removes company T007's rows, so the T07X shipment is deleted by its
            ' key.
            Sys.objCommonDB.ExecuteSQL("DELETE FROM Shipments WHERE ShipmentID = 90073")
            Cleanup(Sys)
        End Try
    End Sub

    <Theory>
    <InlineData(1, "340", True)>
    <InlineData(1, "IB2, 340", True)>
    <InlineData(1, "1340, IB2", False)>
    <InlineData(3, "223, 16", True)>
    Public Sub AMaterialNeedsAuthorizationForItsCodeAnywhereInItsSpecialProvisions(ByVal v_intRegType As Integer, ByVal v_strSpecial As String, ByVal v_blnAuth As Boolean)
        ' GetAuth uses only the shipment's RegType and the Special list, so no database is
        ' involved. "1340, IB2" shows a code inside a longer entry does not count, while "340"
        ' anywhere in the list does.
        Dim Chemical As New clsChemical With {.Shipment = New clsShipment With {.RegType = v_intRegType}, .Special = v_strSpecial}
        Assert.Equal(v_blnAuth, Chemical.GetAuth())
    End Sub

    ''' <summary>The 49-CFR combo's spec box hides for an excepted material only under the listed exception sections.</summary>
    <Fact>
    Public Sub TheDOTCombosSpecBoxShowsForAnExceptionOutsideTheListedSections()
        ' ShowSpecBox is called with its first two optional arguments left out and True for the
        ' third, the 49-CFR combo case.
        Dim Chemical As New clsChemical With {.Shipment = New clsShipment With {.RegType = 1}, .Package = New clsPackage, .UNNum = "UN1090", .ShipExc = True, .Exceptions = "173.4"}
        Assert.True(Chemical.ShowSpecBox(, , True))
        Chemical.Exceptions = "173.150"
        Assert.False(Chemical.ShowSpecBox(, , True))
    End Sub

    <Fact>
    Public Sub TheSeededGroundModeIsAMotorModeForTheDOTGroundRules()
        Dim ValidShip As New clsValidShip With {.Sys = NewSys("T007", "T007")}
        ValidShip.Shipment.RegType = 1
        ' Mode 5 is the seeded ground mode. With DOTGround set, both the reverse-logistics and the
        ' E-SPEC checks must treat it as motor carriage.
        ValidShip.Shipment.ModeID = 5
        ValidShip.Chemical.DOTGround = True
        Assert.True(ValidShip.Chemical.ShowReverseLogistics())
        Assert.True(ValidShip.Chemical.ShipDOTESPEC())
    End Sub

    <Fact>
    Public Sub PrintingAFedExGroundShipmentsPapersLogsItToTheManifestWithItsCertification()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Dim lngNewID As Long
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            ' Setting ModeNum to 8 on the test mode is what this test relies on to make printing
            ' take the FedEx ground path.
            Sys.objCommonDB.ExecuteSQL("UPDATE Modes SET ModeNum = 8 WHERE ModeID = 7051")
            Sys.objCommonDB.ExecuteSQL("INSERT INTO Certification (CertID, CertName, ModeID, RegType, RegAll) VALUES (7007, 'T007 FedEx', 7051, 1, 0)")
            ' While the papers are shown, each pass of the message loop presses a visible form's
            ' cmdPrint or its Yes button. The ampersand mnemonic is stripped before comparing the
            ' button text.
            SecurityAdminTests.WhileAnswering(Sub()
                                                  For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                                      Dim cmd = frmOpen.Controls.OfType(Of Button)().FirstOrDefault(Function(o) o.Name = "cmdPrint" Or o.Text.Replace("&", "") = "Yes")
                                                      If cmd IsNot Nothing AndAlso frmOpen.Visible Then cmd.PerformClick()
                                                  Next
                                              End Sub,
                                              Sub() Assert.True(HazShipment.ShowShippingPapers(Sys, lngShipmentID, 0, 0, lngNewID, False, Nothing)))
            ' Printing sets Log2Manifest to 1 and stores the matching certification 7007 on the
            ' shipment.
            Assert.Equal("1 7007", ReadValue(Sys.objCommonDB, "SELECT CONCAT(Log2Manifest, ' ', CertID) FROM Shipments WHERE ShipmentID = " & lngShipmentID))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheFedExGroundPreviewWithoutPrintingLogsNothing()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        ' blnPrinted starts True, so a False afterwards can only come from ShowShippingPapers'
        ' result.
        Dim blnPrinted As Boolean = True
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            Sys.objCommonDB.ExecuteSQL("UPDATE Modes SET ModeNum = 8 WHERE ModeID = 7051")
            Sys.objCommonDB.ExecuteSQL("UPDATE Company SET UseCRViewer = 1 WHERE CompanyID = 'T007'")
            ' Print on the FedEx form opens the report viewer, which is closed without its Print.
            Answer(Sub() blnPrinted = HazShipment.ShowShippingPapers(Sys, lngShipmentID, 0, 0, 0, False, Nothing),
                   Sub(frm) If TypeOf frm Is frmFedExForm Then CType(frm.Controls.Find("cmdPrint", True)(0), Button).PerformClick() Else frm.Close())
            Assert.False(blnPrinted)
            ' Without an actual print, Log2Manifest stays 0.
            Assert.Equal(0, NC(ReadValue(Sys.objCommonDB, "SELECT Log2Manifest FROM Shipments WHERE ShipmentID = " & lngShipmentID)))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub CancellingAShipmentTogglesItsCancelFlag()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Dim rs As Arrayset = Nothing
        Dim blnRefresh As Boolean
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            ' The rows are reopened on each pass so CancelShipment sees the current flag: the
            ' first call sets it to 1, the second sets it back to 0.
            For Each intExpected As Integer In {1, 0}
                Sys.objCommonDB.OpenArraySet("SELECT ShipmentID, CancelShipment FROM Shipments WHERE ShipmentID = " & lngShipmentID, rs)
                ' CancelShipment reports through the ByRef blnRefresh that the list needs
                ' refreshing.
                ClientServerCode.CancelShipment(Sys, rs, blnRefresh)
                Assert.True(blnRefresh)
                Assert.Equal(intExpected, NC(ReadValue(Sys.objCommonDB, "SELECT CancelShipment FROM Shipments WHERE ShipmentID = " & lngShipmentID)))
            Next
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub AStagedImportLineBecomesAValidShipmentAndABadOneIsRefused()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Dim strErrors As String = ""
        Try
            ' The shipment itself is not used; the company, customer, mode, packaging and units it
            ' creates are what the import lines refer to.
            MakeShipment(Sys)
            Dim lngImportNum As Long = StageImport(Sys, 70071, "T7G")
            ' SilentShipmentImport returns the new shipment's ID, or 0 when the staged line is
            ' refused with the reason in strErrors.
            Dim lngShipmentID As Long = HazShipperCommonAll.SilentShipmentImport(Sys, lngImportNum, strErrors, False)
            Assert.True(lngShipmentID > 0, strErrors)
            Assert.Equal(lngImportNum, NC(ReadValue(Sys.objCommonDB, "SELECT ImportNum FROM Shipments WHERE ShipmentID = " & lngShipmentID)))
            Assert.Equal("PO 88", ReadValue(Sys.objCommonDB, "SELECT UserField FROM Shipments WHERE ShipmentID = " & lngShipmentID))
            ' The staged quantity of 2.5 reaches the material row, and the new shipment records
            ' the import number it came from.
            Assert.Equal(2.5, NC(ReadValue(Sys.objCommonDB, "SELECT Qty FROM ShipChemical WHERE HazMatID = 1 AND ShipmentID = " & lngShipmentID)))
            Assert.Equal(1, NC(ReadValue(Sys.objCommonDB, "SELECT ValidShip FROM Shipments WHERE ShipmentID = " & lngShipmentID)))

            ' NOPACK is not in InnerPackaging, so the import returns 0 with error 26.
            lngImportNum = StageImport(Sys, 70072, "NOPACK")
            Assert.Equal(0L, HazShipperCommonAll.SilentShipmentImport(Sys, lngImportNum, strErrors, False))
            Assert.Equal(26, NC(Sys.Value("HazErrorNumber")))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub ValidShipmentsQuantityChangeIsTheQuantityAndUnitsThePapersPrint()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Try
            Dim lngShipmentID As Long = MakeShipment(Sys)
            ' The last two arguments are a new quantity, 2, and units, T7L. They become the
            ' material's QtyAndUnits text "2 T7L", which the papers print.
            HazShipperCommon.ValidShipment(Sys, lngShipmentID, "", Nothing, False, 0, "", "", "", "", 2, "T7L")
            Assert.Equal("2 T7L", ReadValue(Sys.objCommonDB, "SELECT QtyAndUnits FROM ShipChemical WHERE ShipmentID = " & lngShipmentID))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub AStandaloneUPSSystemListsOnlyTheUPSModes()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Dim cboModes As New CyleNix.ctlComboBox
        Dim ValidShip As New clsValidShip With {.Sys = Sys}
        ' Each call refills the combo and returns its item data, so changes to Sys's flags between
        ' calls show in the list.
        Dim Modes As Func(Of Long()) = Function()
                                           HazShipment.FillShipmentCombos(Sys, cboModes, Nothing, ValidShip, 0, True)
                                           Return Enumerable.Range(0, cboModes.ListCount).Select(Function(i) CLng(cboModes.ItemData(i))).ToArray()
                                       End Function
        ValidShip.Shipment.RegType = 1
        ' With g_strRegs "U" mode 5 is listed. Once g_strSysType is "S", mode 5 drops out and mode
        ' 7 remains.
        Sys.g_strRegs = "U"
        Assert.Contains(5L, Modes())
        Sys.g_strSysType = "S"
        Assert.DoesNotContain(5L, Modes())
        Assert.Contains(7L, Modes())
    End Sub

    ''' <summary>
    ''' Runs v_objAct while the message loop answers: a message box's text is noted and Yes (or its one button) pressed;
    ''' each other window opened meanwhile is handed once to v_objAnswer (the user).
    ''' </summary>
    Private Shared Function Answer(ByVal v_objAct As Action, ByVal v_objAnswer As Action(Of Form)) As List(Of String)
        ' lstSeen starts with the forms already open, so only windows opened during the action are
        ' answered, and each of them only once.
        Dim lstMessages As New List(Of String), lstSeen As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        SecurityAdminTests.WhileAnswering(Sub()
                                              For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                                  If Not frmOpen.Visible OrElse lstSeen.Contains(frmOpen) Then Continue For
                                                  lstSeen.Add(frmOpen)
                                                  ' A message box is recognized by its type name, and
                                                  ' its text is read from the private field
                                                  ' msgbox_text by reflection.
                                                  If frmOpen.GetType().Name = "MessageBoxForm" Then
                                                      lstMessages.Add(CStr(frmOpen.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmOpen)))
                                                      ' A box with more than one button is answered Yes,
                                                      ' and a single-button box is answered OK.
                                                      frmOpen.DialogResult = IIf(frmOpen.Controls.OfType(Of Button)().Count > 1, DialogResult.Yes, DialogResult.OK)
                                                  Else
                                                      v_objAnswer(frmOpen)
                                                  End If
                                              Next
                                          End Sub, v_objAct)
        Return lstMessages
    End Function

    ''' <summary>
    ''' Add Template (packages) on a new 49-CFR shipment of company 1, with the seeded template "Acetone by ground":
    ''' its package and material are added. The same rows list it on the 49-CFR Bar-Code List, and Maintain Templates
    ''' saves it (ScreenWizardCode's ShipmentValidate: ValidShipment refuses a shipment without packages).
    ''' </summary>
    <Fact>
    Public Sub TheSeededTemplateAddsItsPackageAndMaterial()
        Dim Sys As clsSystem = NewSys("1", "SHIPPER")
        Dim ValidShip As New clsValidShip With {.Sys = Sys}
        Dim strErrors As String = ""
        ' The seeded template is found by name, so the test does not depend on its key.
        Dim lngTemplateID As Long = NC(ReadValue(Sys.objCommonDB, "SELECT ShipmentID FROM Shipments WHERE Template <> 0 AND TemplateName = 'Acetone by ground'"))
        ValidShip.Shipment.RegType = 1 : ValidShip.Shipment.ModeID = 5 : ValidShip.Shipment.CustomerID = "1"
        ' A new, empty shipment for company 1 on mode 5 is saved first to get the ID the template
        ' form adds to.
        ValidShip.Shipment.SaveShipment()
        Dim frm As New frmShipTemplate With {.Sys = Sys, .ShipmentID = ValidShip.Shipment.ShipmentID}
        Try
            frm.Show()
            ' Choosing the template in the lookup and pressing OK is what adds its package and
            ' material to the new shipment.
            CType(frm.Controls.Find("lkpTemplateName", True)(0), IxvaRio.ctlLookup).Value = lngTemplateID
            CType(frm.Controls.Find("cmdOK", True)(0), Button).PerformClick()
            ' The join proves the added material sits in the added package: one outer package
            ' holding UN1090.
            Assert.Equal("1 UN1090", ReadValue(Sys.objCommonDB, "SELECT CONCAT(p.OuterQty, ' ', c.UNNum) FROM ShipPackage p INNER JOIN ShipChemical c ON c.PackageID = p.PackageID WHERE p.ShipmentID = " & ValidShip.Shipment.ShipmentID))
            ' The bar-code report, filtered to company 1 and RegType 1, must list the template by
            ' name.
            Assert.Contains("Acetone by ground", RunReport(Sys, "TemplateBarCodes", "TemplateBarCodes.CompanyID = '1' AND TemplateBarCodes.RegType = 1", 0))
            ' The seeded template row itself is validated with the full argument list, so a
            ' template with no packages would fail here.
            Assert.True(HazShipperCommon.ValidShipment(Sys, lngTemplateID, strErrors, Nothing, True, 0, "", "", "", "", 0, "", False, "", 0), strErrors)
        Finally
            frm.Close()
            ' Only the new shipment is deleted; the seeded template is left as it was.
            ShipmentScreenTests.DeleteShipment(Sys, ValidShip.Shipment.ShipmentID)
        End Try
    End Sub

    ''' <summary>
    ''' The IMO wizard's technical names step (ShipmentWizard.GetRQInfo) for the seeded paint marked a marine pollutant
    ''' (the material step then marks it n.o.s.): the Marine Pollutants lookup offers the seeded names, and the one
    ''' picked and transferred becomes the technical name.
    ''' </summary>
    <Fact>
    Public Sub TheMarinePollutantPickedIsTheTechnicalName()
        Dim ValidShip As New clsValidShip With {.Sys = NewSys("1", "SHIPPER")}
        Dim blnBack As Boolean
        ' RegType 3 with mode 302, and a material marked n.o.s. and marine, is the case where
        ' GetRQInfo asks for technical names.
        ValidShip.Shipment.RegType = 3 : ValidShip.Shipment.ModeID = 302
        ValidShip.Chemical.UNNum = "UN1263" : ValidShip.Chemical.NOS = True : ValidShip.Chemical.ShipMarine = True
        ' Assert.Empty means no message box appeared. The one window opened gets Malathion picked,
        ' transferred and confirmed with Next.
        Assert.Empty(Answer(Sub() Assert.True(ShipmentWizard.GetRQInfo(ValidShip.Sys, ValidShip, blnBack)),
                            Sub(frm)
                                CType(frm.Controls.Find("txtMarinePollutant", True)(0), IxvaRio.ctlLookup).Value = "Malathion"
                                CType(frm.Controls.Find("cmdTransfer", True)(0), Button).PerformClick()
                                CType(frm.Controls.Find("cmdNext", True)(0), Button).PerformClick()
                            End Sub))
        Assert.Equal("Malathion", ValidShip.Chemical.ProperName)
    End Sub

    ''' <summary>
    ''' The shipment screen's MSDS: with none attached it offers to add one, and the file chosen (a path with "/", as
    ''' every one here) is stored on the shipment; a second press opens it, where the missing viewer gives a message.
    ''' </summary>
    <Fact>
    Public Sub MSDSAttachesTheChosenFileAndASecondPressOpensIt()
        Dim Sys As clsSystem = NewSys("T007", "T007")
        Sys.g_blnMSDS = True    ' The demo's registration carries the MSDS letter (M).
        ' The file lives in the temp folder and is created before Try, so the Finally can always
        ' delete it.
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "T007-MSDS.txt")
        Dim ctlShipment As New ctlHaz_Shipment With {.Sys = Sys, .RegType = 1, .ShowTemplate = True}
        Dim frmHost As New Form
        IO.File.WriteAllText(strFile, "MSDS")
        Try
            ctlShipment.ShipmentID = MakeShipment(Sys)
            Assert.True(ctlShipment.Init())
            ' The screen is hosted on a shown form so that clicking its MSDS button runs with a
            ' visible parent window.
            frmHost.Controls.Add(ctlShipment)
            frmHost.Show()
            Dim cmdMSDS As Button = ctlShipment.Controls.Find("cmdMSDS", True)(0)
            ' The file dialog's own name box and Open button (Mono's FileDialog behind its form).
            Dim lstMessages As List(Of String) = Answer(Sub() cmdMSDS.PerformClick(),
                                                        Sub(frm)
                                                            ' The dialog window keeps its FileDialog in the
                                                            ' private field "owner". The name box and Open
                                                            ' button are then read from the FileDialog's private
                                                            ' fields by reflection.
                                                            Dim dlg As Object = frm.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
                                                            Dim Field As Func(Of String, Object) = Function(v_strName) GetType(FileDialog).GetField(v_strName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg)
                                                            Field("fileNameComboBox").Text = strFile
                                                            Field("openSaveButton").PerformClick()
                                                        End Sub)
            ' The first press must show exactly two messages, in order: the offer to add an MSDS,
            ' then the confirmation that it was added.
            Assert.Equal({"MSDS Does not Exist!  Would you like to add one now?", "The MSDS has been added to this shipment!"}, lstMessages)
            Assert.Equal(strFile, ReadValue(Sys.objCommonDB, "SELECT MSDSFileName FROM Shipments WHERE ShipmentID = " & ctlShipment.ShipmentID))
            ' The second press opens the stored file. Any window is closed, and the one message
            ' left must start with "Error: ".
            lstMessages = Answer(Sub() cmdMSDS.PerformClick(), Sub(frm) frm.Close())
            Assert.StartsWith("Error: ", Assert.Single(lstMessages))
        Finally
            frmHost.Close()
            IO.File.Delete(strFile)
            Cleanup(Sys)
        End Try
    End Sub

    ''' <summary>Stages import line (and number) v_lngLine for customer T007C: 2.5 L of acetone in the given inner packaging.</summary>
    Private Shared Function StageImport(ByVal Sys As clsSystem, ByVal v_lngLine As Long, ByVal v_strInnerPackID As String) As Long
        ' The line number also serves as the import number. The line stages HazmatID 1 on mode
        ' 7051 in pack 7001, weighing 5 lbs, with a 4 lb material of 2.5 units T7L, so the package
        ' outweighs its contents.
        Sys.objCommonDB.ExecuteSQL("INSERT INTO HazShipper_Import (LineNumber, ImportNum, RegType, HazmatID, ModeID, CustomerID, UserField, OuterQty, OuterPackID, Weight, " &
                                   "WeightType, ShipNonBulk, InnerQty, Qty, InnerPackID, UnitsAbbr, ChemicalWeight, SeparatePackage, SaveAsTemplate, CancelLineItem) " &
                                   "VALUES (" & v_lngLine & ", " & v_lngLine & ", 1, 1, 7051, 'T007C', 'PO 88', 1, 7001, 5, 'lbs', 1, 1, 2.5, '" & v_strInnerPackID & "', 'T7L', 4, 0, 0, 0)")
        ' Returning the line number gives the caller the import number that SilentShipmentImport
        ' expects.
        Return v_lngLine
    End Function

End Class
