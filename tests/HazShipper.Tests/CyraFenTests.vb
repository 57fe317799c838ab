Imports CyraFen

''' <summary>
''' 010's reports run through frmReports (the form RunReport opens) on shipment rows made here (CompanyID 'T010',
''' IDs 810001...), and the text their own code put into the controls is read back from the exported document.
''' </summary>
Public Class CyraFenTests

    ''' <summary>
    ''' Takes chemical, then package, then shipment, and hands them on to TestDB.RunReport as
    ''' shipment, package, chemical. The shipment defaults to 810001, the one MakeShipment inserts,
    ''' and the result is the exported report text.
    ''' </summary>
    Private Shared Function RunReport(ByVal Sys As clsSystem, ByVal v_strName As String, Optional ByVal v_strFilter As String = "",
                                      Optional ByVal v_lngChemicalID As Long = 0, Optional ByVal v_lngPackageID As Long = 0,
                                      Optional ByVal v_lngShipmentID As Long = 810001) As String
        Return TestDB.RunReport(Sys, v_strName, v_strFilter, v_lngShipmentID, v_lngPackageID, v_lngChemicalID)
    End Function

    Private Shared Sub MakeShipment(ByVal objDB As clsCommonDBLayer)
        ' Clears first so rows from an earlier failed run cannot clash with the fixed IDs. It then
        ' makes two boxes: 810001 (5 lbs) holding acetone UN1090, group II, 1 L, and 810002 (6
        ' lbs) holding paint UN1263, group III, 4 L, both on mode 8106.
        DeleteShipment(objDB)
        objDB.ExecuteSQL("INSERT INTO Modes (RegType, ModeID, ModeNum, ModeDesc) VALUES (1, 8106, 6, 'T010 UPS Ground')")
        objDB.ExecuteSQL("INSERT INTO Shipments (ShipmentID, CompanyID, RegType, ModeID, CustomerID, CustName, CompanyName, EmergencyNum, EmployeeName, ShipDate, Tendered, TotalCharge) " &
                         "VALUES (810001, 'T010', 1, 8106, 810001, 'Acme Labs', 'T010 Chemicals', '800-555-0101', 'Pat Shipper', '2025-03-04', 1, 12.5)")
        objDB.ExecuteSQL("INSERT INTO Customers (CustomerID, CompanyID, OrganizationName, Address, Address2, City, State, PostalCode, Country) VALUES (810001, 'T010', 'Acme Labs', '1 Main St', '', 'Springfield', 'IL', '62701', 'USA')")
        ' These package rows have no CompanyID, which is why DeleteShipment also deletes by
        ' ShipmentID 810001.
        objDB.ExecuteSQL("INSERT INTO ShipPackage (PackageID, ShipmentID, Boxtype, OuterQty, OverPackID, Expected, Ship1732, Ship17313, OverPacked, NumOverPacks, Weight, WeightType, Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9) " &
                         "VALUES (810001, 810001, 'Fiberboard box', 1, 0, 0, 0, 0, 0, 1, 5, 'lbs', 0, 0, 0, 0, 0, 0, 0, 0, 0), (810002, 810001, 'Fiberboard box', 1, 0, 0, 0, 0, 0, 1, 6, 'lbs', 0, 0, 0, 0, 0, 0, 0, 0, 0)")
        objDB.ExecuteSQL("INSERT INTO ShipChemical (ChemicalID, PackageID, ShipmentID, CompanyID, UNNum, DOTName, ShippingName, Class, ClassDOT, PkGroup, QtyAndUnits, Qty, RegType, LTDQTY, ShowSpecBox, UseBoxNetQty, UseGrossWeight, ShipMarine, HazardousWaste, ShipExc, ShipNonBulk, AirCargo, NoShippingPapers, ExtendedDesc, AddBasic, Labels) " &
                         "VALUES (810001, 810001, 810001, 'T010', 'UN1090', 'Acetone', 'Acetone', '3', '3', 'II', '1 L', 1, 1, '', 0, 0, 0, 0, 0, 0, 0, 0, 0, '', '', '3'), " &
                         "(810002, 810002, 810001, 'T010', 'UN1263', 'Paint', 'Paint', '3', '3', 'III', '4 L', 4, 1, '', 0, 0, 0, 0, 0, 0, 0, 0, 0, '', '', '3')")
        ' What the 3D box reads: material, name add-ons and the UPS package limit.
        objDB.ExecuteSQL("UPDATE ShipChemical SET UnitsAbbr = 'L', Exceptions = '', HazardZone = '', RQ = '', RadioLabelType = '', HazmatDeclared = 0, PkgRevID = 0, ShowUN = 0, UseAirEligibility = 0, " &
                         "Material = ShippingName, PSNAddOn = IF(ChemicalID = 810001, 'solution', ''), TechnicalName2 = IF(ChemicalID = 810001, '(ketone)', ''), UPSPackLimit = 30, TotalVolume = 1, ShipNonBulk = 1 WHERE ShipmentID = 810001")
    End Sub

    ''' <summary>
    ''' The same shipment as the program saves it (007's clsShipment, clsPackage and clsChemical, new IDs): paint
    ''' and acetone (seeded HazmatID 1), each in its own fibreboard box, by a UPS ground mode (ModeNum 6). Returns acetone's package.
    ''' </summary>
    Private Shared Function SaveShipment(ByVal Sys As clsSystem) As Haz_Shipment.clsPackage
        ' The customer, mode and outer packaging go in by SQL, and the saves below refer to them
        ' only by ID (810001, 8106 and 8101).
        DeleteShipment(Sys.objCommonDB)
        Sys.DBType = clsSystem.DBTypeType.DBMySQL
        Sys.objCommonDB.ExecuteSQL("INSERT INTO Customers (CustomerID, CompanyID, OrganizationName, Address, Address2, City, State, PostalCode, Country) VALUES (810001, 'T010', 'Acme Labs', '1 Main St', '', 'Springfield', 'IL', '62701', 'USA')")
        Sys.objCommonDB.ExecuteSQL("INSERT INTO Modes (RegType, ModeID, ModeNum, ModeDesc) VALUES (1, 8106, 6, 'T010 UPS Ground')")
        Sys.objCommonDB.ExecuteSQL("INSERT INTO OuterPackaging (CompanyID, OuterPackID, OuterPack, OuterPapers, RegType, CFRCode) VALUES ('T010', 8101, '4G', 'Fiberboard box', 1, '4G')")
        Dim ValidShip As New Haz_Shipment.clsValidShip With {.Sys = Sys}
        With ValidShip
            .Shipment.RegType = 1 : .Shipment.ModeID = 8106 : .Shipment.CustomerID = "810001"
            .Shipment.SaveShipment()
            ' Paint is saved first and Acetone second, so the .Package returned after the loop is
            ' acetone's.
            For Each strName In {"Paint", "Acetone"}
                ' A zero PackageID (and ChemicalID below) makes each pass save new rows with new
                ' IDs instead of updating the previous pass's rows.
                .Package.PackageID = 0 : .Package.ShipmentID = .Shipment.ShipmentID : .Package.OuterQty = 1 : .Package.OuterPackID = 8101 : .Package.WeightType = "lbs"
                .Package.SavePackage()
                .Chemical.ChemicalID = 0 : .Chemical.ShipmentID = .Shipment.ShipmentID : .Chemical.PackageID = .Package.PackageID
                .Chemical.HazmatID = 1 : .Chemical.UnitsAbbr = "L" : .Chemical.InnerQty = 1 : .Chemical.ShipNonBulk = True : .Chemical.LTDQTY = "" : .Chemical.HazardZone = "" : .Chemical.ExtendedDesc = "" : .Chemical.RadioLabelType = ""
                ' Paint gets 4 L and acetone 1 L, and QtyAndUnits reads, for example, "4 L".
                .Chemical.Qty = If(strName = "Paint", 4, 1) : .Chemical.QtyAndUnits = .Chemical.Qty & " L" : .Chemical.UPSPackLimit = 30 : .Chemical.TotalVolume = 1
                If strName = "Paint" Then .Chemical.UNNum = "UN1263" : .Chemical.Material = "Paint" : .Chemical.DOTName = "Paint" : .Chemical.PKGroup = "III"
                .Chemical.SaveChemical()
            Next
            Return .Package
        End With
    End Function

    ''' <summary>
    ''' Deletes children before parents: chemicals, packages, shipments, then the customer,
    ''' packaging and mode that both builders add under fixed IDs.
    ''' </summary>
    Private Shared Sub DeleteShipment(ByVal objDB As clsCommonDBLayer)
        objDB.ExecuteSQL("DELETE FROM ShipChemical WHERE CompanyID = 'T010'")
        ' Packages are matched by ShipmentID as well, since MakeShipment's package rows carry no
        ' CompanyID.
        objDB.ExecuteSQL("DELETE FROM ShipPackage WHERE ShipmentID = 810001 OR CompanyID = 'T010'")
        objDB.ExecuteSQL("DELETE FROM Shipments WHERE CompanyID = 'T010'")
        objDB.ExecuteSQL("DELETE FROM Customers WHERE CustomerID = 810001")
        objDB.ExecuteSQL("DELETE FROM OuterPackaging WHERE CompanyID = 'T010'")
        objDB.ExecuteSQL("DELETE FROM Modes WHERE ModeID = 8106")
    End Sub

    <Fact>
    Public Sub DeclarationsAndLabelsPrintTheShipmentsHazardLines()
        Dim Sys As clsSystem = NewSys("T010", "T010")
        MakeShipment(Sys.objCommonDB)
        Try
            ' FOOTERONLASTPAGE blank runs LaserMultiModalPF, "Y" LaserMultiModal; the air bill is the same declaration.
            Sys.objCommonDB.ExecuteSQL("UPDATE Shipments SET WayBill = '12345675', AirportDep = 'PHL', AirportArr = 'YYZ' WHERE ShipmentID = 810001")
            ' A "/Y" suffix runs the same report with FOOTERONLASTPAGE set to Y, and Split keeps
            ' the report name. The Equal below needs the waybill and airports in each air bill run
            ' and not both in any multimodal run.
            For Each strName In {"LaserMultiModal", "LaserMultiModal/Y", "LaserAirBill", "LaserAirBill/Y"}
                Sys("FOOTERONLASTPAGE") = If(strName.EndsWith("/Y"), "Y", "")
                Dim strText As String = RunReport(Sys, Split(strName, "/")(0))
                Assert.Contains("MULTIMODAL DANGEROUS GOODS FORM", strText)
                ' Values joined by vbCrLf must sit on consecutive lines of the export, so the UN
                ' number must come right before its name.
                Assert.Contains("UN1090" & vbCrLf & "Acetone", strText)
                Assert.Contains("UN1263" & vbCrLf & "Paint", strText)
                Assert.Contains("1 Fiberboard box x 4", strText)
                ' The air declaration prints the waybill and airports that frmPapers saves.
                Assert.Equal(strName.StartsWith("LaserAirBill"), strText.Contains("PHL" & vbCrLf & "YYZ") And strText.Contains("12345675"))
            Next
            ' The label is the one chemical's: its UN number and the template barcode, not the other line.
            Dim strLabel As String = RunReport(Sys, "LaserLabel", "", 810001)
            ' The wrapper's third argument is the chemical, so the label is acetone's alone. Its
            ' ID in asterisks is directly followed by UN1090, and paint's UN1263 must be absent.
            Assert.Contains("*810001*" & vbCrLf & "UN1090", strLabel)
            Assert.DoesNotContain("UN1263", strLabel)
            ' The excepted-quantity label of a class 3 line names the shipper above its address.
            Assert.Contains("T010 Chemicals", RunReport(Sys, "Expected"))
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub EndOfDayReportListsEachChemicalOfTheFilteredShipments()
        Dim Sys As clsSystem = NewSys("T010", "T010")
        MakeShipment(Sys.objCommonDB)
        Try
            ' The filter is a condition on PrintPaperWork. ShipmentID -1 matches nothing, so no
            ' chemical line may print.
            Dim strText As String = RunReport(Sys, "FedExEndOfDay", "PrintPaperWork.ShipmentID = 810001")
            ' Each chemical prints as name, package, UN number and packing group on consecutive
            ' lines.
            Assert.Contains("Acetone" & vbCrLf & "1 Fiberboard box" & vbCrLf & "UN1090" & vbCrLf & "II", strText)
            Assert.Contains("Paint" & vbCrLf & "1 Fiberboard box" & vbCrLf & "UN1263" & vbCrLf & "III", strText)
            ' From the Customers row: city, a comma, the state, two spaces, the ZIP, then the
            ' country.
            Assert.Contains("Springfield, IL  62701 USA", strText)
            Assert.Contains("Page 1 of 1", strText)
            Assert.DoesNotContain("UN1090", RunReport(Sys, "FedExEndOfDay", "PrintPaperWork.ShipmentID = -1"))
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub UPSEndOfDayCountsTheGroundLinesAndTheFedExGroundFormNamesEachMaterial()
        Dim Sys As clsSystem = NewSys("T010", "T010")
        MakeShipment(Sys.objCommonDB)
        Try
            ' MakeShipment leaves RadioPack unset, and here it becomes an empty string, while the
            ' theory below tries NULL.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET RadioPack = '' WHERE ShipmentID = 810001")
            ' Both chemical lines are on the shipment's one mode, so the ground count is 2.
            Assert.Contains("Ground =" & vbCrLf & "2", RunReport(Sys, "UPSEndOfDay", "PrintPaperWork.ShipmentID = 810001"))
            ' The filter written in capitals must still select the shipment.
            Assert.Contains("Acetone", RunReport(Sys, "FedExGround", "PRINTPAPERWORK.SHIPMENTID = 810001"))
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Theory>
    <InlineData("FedExEndOfDay")>
    <InlineData("UPSEndOfDay")>
    <InlineData("UPSEndOfDay950")>
    Public Sub EndOfDayReportsPrintLinesWithNoExtendedDescRadioPackOrQValue(ByVal strName As String)
        Dim Sys As clsSystem = NewSys("T010", "T010")
        MakeShipment(Sys.objCommonDB)
        Try
            ' All three columns are NULL at once, and each named report must still print acetone's
            ' line.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET ExtendedDesc = NULL, RadioPack = NULL, QValue = NULL WHERE ShipmentID = 810001")
            Assert.Contains("Acetone", RunReport(Sys, strName, "PrintPaperWork.ShipmentID = 810001"))
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub ThreeDBoxOfTheSeededShipments()
        Dim Sys As clsSystem = NewSys("1", "SHIPPER")
        For Each lngID As Long In {11, 12}
            ' Seeded shipments 11 and 12 each use the same number for package and shipment, with
            ' no chemical ID.
            Assert.Contains("UN1090", RunReport(Sys, "3DBox", "", 0, lngID, lngID))
        Next
    End Sub

    <Fact>
    Public Sub PapersShowTheConsigneesCityStateAndZipAndTheBoxTheShippersAddress()
        Dim Sys As clsSystem = NewSys("1", "SHIPPER")
        ' The label for seeded chemical 11 and the box for package 11 both show the street, then
        ' city, state and ZIP. The box also prints the other address, the Mechanicsburg one.
        Assert.Contains("1 Main Street" & vbCrLf & "Harrisburg, PA  17101 USA", RunReport(Sys, "LaserLabel", "", 11, 0, 11))
        Dim strBox As String = RunReport(Sys, "3DBox", "", 0, 11, 11)
        Assert.Contains("1 Main Street" & vbCrLf & "Harrisburg, PA  17101 USA", strBox)
        Assert.Contains("Mechanicsburg, PA  17055", strBox)
        ' After Show, lblCustomer must read the name, city and state, with two spaces before the
        ' ZIP.
        Using frm As New Haz_Shipment.frmFedExFormLarge With {.Sys = Sys, .ShipmentID = 11}
            frm.Show()
            Assert.Equal("Keystone Supply, Harrisburg, PA  17101", frm.lblCustomer.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ThreeDBoxAloneAndInTheFedExPapers()
        Dim Sys As clsSystem = NewSys("T010", "T010")
        Try
            Dim objPackage As Haz_Shipment.clsPackage = SaveShipment(Sys)
            ' The shipment ID is whatever the save gave the new shipment, so it is read from the
            ' package and not assumed to be 810001.
            Dim lngShipmentID As Long = objPackage.ShipmentID
            ' The demo watermark and the class 3 label the save set are read from ServerPathReports' images\ folder.
            Sys.g_blnDemo = True
            ' The name is the material, its add-on and second technical name; the UPS limit replaces the 70 lbs text.
            ' No part of the program writes these four columns yet.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET PSNAddOn = IF(UNNum = 'UN1090', 'solution', ''), TechnicalName2 = IF(UNNum = 'UN1090', '(ketone)', ''), UseBoxNetQty = 0, UseAirEligibility = 0 WHERE ShipmentID = " & lngShipmentID)
            Dim strText As String = RunReport(Sys, "3DBox", "", 0, objPackage.PackageID, lngShipmentID)
            Assert.Contains("Acetone solution (ketone)", strText)
            ' Acetone's UPS limit of 30 prints as a net quantity in kg.
            Assert.Contains("Total Net Quantity not to Exceed 30 kg", strText)
            ' FedExCFR: a box per package, the ground image and the end-of-day page; FedExIATA: the boxes and the air bill.
            strText = RunReport(Sys, "FedExCFR", "", 0, 0, lngShipmentID)
            ' Pages are separated by form feeds, so four parts are four pages: a box for each of
            ' the two packages, the ground image and the end-of-day page.
            Assert.Equal(4, Split(strText, vbFormFeed).Length)
            Assert.Contains("Total Net Quantity not to Exceed 30 kg", strText)
            Assert.Contains("Paint" & vbCrLf & "1 Fiberboard box" & vbCrLf & "UN1263", strText)
            strText = RunReport(Sys, "FedExIATA", "", 0, 0, lngShipmentID)
            ' For IATA there are three pages: the two boxes and the air bill.
            Assert.Equal(3, Split(strText, vbFormFeed).Length)
            Assert.Contains("UN1263" & vbCrLf & "Paint", strText)
            ' With acetone's package limit set to 0, the box falls back to the 70 lbs gross weight
            ' text.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET UPSPackLimit = 0 WHERE PackageID = " & objPackage.PackageID)
            Assert.Contains("Total Gross Weight not to Exceed 70LBS", RunReport(Sys, "3DBox", "", 0, objPackage.PackageID, lngShipmentID))
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Theory>
    <InlineData("UPSLaserForm")>
    <InlineData("UPSForm")>
    <InlineData("UPSCrossLaserForm")>
    <InlineData("FedExLaserForm")>
    <InlineData("FedExGroundImage")>
    Public Sub CarrierFormsCloseEachPackageWithItsOwnOverpackType(ByVal strName As String)
        Dim Sys As clsSystem = NewSys("T010", "T010")
        MakeShipment(Sys.objCommonDB)
        Try
            ' Acetone and Ethanol in a box, then Paint in a drum: the box's line comes before Paint.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipPackage SET OverPackType = IF(PackageID = 810001, 'Box A', 'Drum B') WHERE ShipmentID = 810001")
            ' Ethanol UN1170 joins acetone in box 810001, so Box A holds two lines and Drum B one.
            Sys.objCommonDB.ExecuteSQL("INSERT INTO ShipChemical (ChemicalID, PackageID, ShipmentID, CompanyID, UNNum, DOTName, ShippingName, Class, ClassDOT, PkGroup, QtyAndUnits, Qty, RegType, LTDQTY, ShowSpecBox, UseBoxNetQty, UseGrossWeight, ShipMarine, HazardousWaste, ShipExc, ShipNonBulk, AirCargo, NoShippingPapers, ExtendedDesc, AddBasic, Labels, UnitsAbbr, Material) " &
                                       "VALUES (810003, 810001, 810001, 'T010', 'UN1170', 'Ethanol', 'Ethanol', '3', '3', 'II', '2 L', 2, 1, '', 0, 0, 0, 0, 0, 0, 1, 0, 0, '', '', '3', 'L', 'Ethanol')")
            ' The ground image is the FedExCFR papers' last page.
            Dim fnRun = Function() As String
                            ' Every form but FedExGroundImage goes through RunReport. That one is
                            ' run directly, and its first page's text is read.
                            If strName <> "FedExGroundImage" Then Return RunReport(Sys, strName, "", 0, 0, 810001)
                            Dim objReport As New FedExGroundImage With {.Sys = Sys, .ShipmentID = 810001}
                            objReport.Run()
                            Return objReport.Document.Pages(0).ToString()
                        End Function
            ' "Box A" right before "Paint" means the box's line prints after its last chemical and
            ' before the next package.
            Assert.Contains("Box A" & vbCrLf & "Paint", fnRun())
            ' All three in the box: each copy of the form prints the box's line once.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET PackageID = 810001 WHERE ShipmentID = 810001")
            Dim strText As String = fnRun()
            ' Split gives one more part than there are matches, so equal lengths mean Ethanol and
            ' Box A occur the same number of times.
            Assert.Equal(Split(strText, "Ethanol").Length, Split(strText, "Box A").Length)
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub GroundBillListsEachLineAndTotalsTheWeightAndCharges()
        Dim Sys As clsSystem = NewSys("T010", "T010")
        MakeShipment(Sys.objCommonDB)
        Try
            ' The bill must give the same lines with FOOTERONLASTPAGE blank and with Y.
            For Each strFooter In {"", "Y"}
                Sys("FOOTERONLASTPAGE") = strFooter
                Dim strText As String = RunReport(Sys, "LaserGroundBill")
                Assert.Contains("1" & vbCrLf & "1" & vbCrLf & "Of", strText)
                ' Each line runs package, X, quantity, the package's weight and the name:
                ' acetone's 5 lbs box here, paint's 6 lbs box below.
                Assert.Contains("Fiberboard box" & vbCrLf & "X" & vbCrLf & "1 L" & vbCrLf & "5 lbs" & vbCrLf & "Acetone", strText)
                Assert.Contains("Fiberboard box" & vbCrLf & "X" & vbCrLf & "4 L" & vbCrLf & "6 lbs" & vbCrLf & "Paint", strText)
                ' The two packages weigh 5 + 6 = 11 lbs, and TotalCharge 12.5 prints with two
                ' decimals.
                Assert.Contains("Total Weight" & vbCrLf & "11 lbs", strText)
                Assert.Contains("12.50", strText)
            Next
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub PrintedGroundBillHoldsEveryLineOfItsPage()
        Dim Sys As clsSystem = NewSys("T010", "T010")
        MakeShipment(Sys.objCommonDB)
        Dim strFile As String = IO.Path.GetTempFileName()
        Try
            ' Its 82 lines, more than one sheet holds, printed to the PostScript the PDF printer gets and read back.
            Dim objReport As New LaserGroundBillPF With {.Sys = Sys, .ShipmentID = 810001}
            ' The report is run first so the document has its pages, and the printer settings then
            ' send the output to the temporary file instead of a device.
            objReport.Run()
            objReport.Document.Printer.PrinterSettings.PrintToFile = True
            objReport.Document.Printer.PrinterSettings.PrintFileName = strFile
            GrapeCity.ActiveReports.PrintExtension.Print(objReport.Document, False, False)
            ' Ghostscript's txtwrite device writes the text of the PostScript to standard output
            ' (-sOutputFile=-), and -q, -dBATCH and -dNOPAUSE let it exit without prompts. The gs
            ' program is looked up on the path.
            Dim strPrinted As String = Process.Start(New ProcessStartInfo("gs", "-q -dBATCH -dNOPAUSE -sDEVICE=txtwrite -sOutputFile=- " & strFile) With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
            ' Non-empty printed lines are counted against the first page's lines, so the counts
            ' match only if every line of that page reached the printed file.
            Assert.Equal(objReport.Document.Pages(0).Lines.Count, strPrinted.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
        Finally
            IO.File.Delete(strFile)
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub GroundBillTotalsThePackagesWeightNotItsMaterials()
        Dim Sys As clsSystem = NewSys("T010", "T010")
        MakeShipment(Sys.objCommonDB)
        Try
            ' One 12 lbs box of both materials, of 1 and 2 lbs.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET PackageID = 810001, Weight = ChemicalID - 810000 WHERE ShipmentID = 810001")
            ' The expected 12 is the box's own weight, not its materials' 1 + 2 = 3 lbs. The now
            ' empty 6 lbs package 810002 adds nothing.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipPackage SET Weight = 12 WHERE PackageID = 810001")
            Assert.Contains("Total Weight" & vbCrLf & "12 lbs", RunReport(Sys, "LaserGroundBill"))
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub ThreeDBoxMarksEachChemicalOfAMixedBoxByItsOwnLine()
        Dim Sys As clsSystem = NewSys("T010", "T010")
        MakeShipment(Sys.objCommonDB)
        Try
            ' One box: a non-spillable UN2800 battery, then LTD QTY paint; the paint's own marking section still prints, with its RQ.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET PackageID = 810001, UNNum = IF(ChemicalID = 810001, 'UN2800', UNNum), NoShippingPapers = IF(ChemicalID = 810001, 1, 0), LTDQTY = IF(ChemicalID = 810002, 'LTD QTY', ''), RQ = IF(ChemicalID = 810002, 'RQ', '') WHERE ShipmentID = 810001")
            Dim strText As String = RunReport(Sys, "3DBox", "", 0, 810001, 810001)
            Assert.Contains("3" & vbCrLf & "1" & vbCrLf & "UN1263", strText)
            ' RQ on a line of its own shows the paint's marking section printed.
            Assert.Contains(vbCrLf & "RQ" & vbCrLf, strText)
            ' Acetone, then UN3480 batteries with no shipping papers (ICAO, to Canada): the batteries' name is hidden, as a metal battery's is.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET UNNum = IF(ChemicalID = 810002, 'UN3480', 'UN1090'), Material = IF(ChemicalID = 810002, 'Lithium ion batteries', Material), NoShippingPapers = IF(ChemicalID = 810002, 1, 0), RegType = IF(ChemicalID = 810002, 2, 1), LTDQTY = '', RQ = '' WHERE ShipmentID = 810001")
            Sys.objCommonDB.ExecuteSQL("UPDATE Customers SET Country = 'CAN' WHERE CustomerID = 810001")
            Assert.DoesNotContain("Lithium ion batteries", RunReport(Sys, "3DBox", "", 0, 810001, 810001))
            ' To the USA the batteries' weight is read in its unit, lbs, for the lithium marks.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET NetWeight = 20, NetWeightType = 'lbs' WHERE ChemicalID = 810002")
            ' Back to USA, with a 20 lbs net weight on the batteries, the box must still print
            ' acetone's UN1090.
            Sys.objCommonDB.ExecuteSQL("UPDATE Customers SET Country = 'USA' WHERE CustomerID = 810001")
            Assert.Contains("UN1090", RunReport(Sys, "3DBox", "", 0, 810001, 810001))
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub
End Class
