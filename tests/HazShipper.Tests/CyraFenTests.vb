Imports CyraFen

''' <summary>
''' 010's reports run through frmReports (the form RunReport opens) on shipment rows made here (CompanyID 'T010',
''' IDs 810001...), and the text their own code put into the controls is read back from the exported document.
''' </summary>
Public Class CyraFenTests

    Private Shared Function OpenDB(ByVal v_strDSN As String) As clsCommonDBLayer
        Dim objDB As New clsCommonDBLayer
        objDB.ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork
        objDB.ODBCDSName = v_strDSN
        objDB.DefNullNumeric = 0
        objDB.DefNullString = ""
        Return objDB
    End Function

    Private Shared Function NewSys() As clsSystem
        Dim Sys As New clsSystem With {.INIFile = IO.Path.Combine(IO.Path.GetTempPath(), "T010-none.INI")}
        Sys.LoadConfiguration()
        Sys.objCommonDB = OpenDB("HazShipper")
        Sys.objHazCommonDB = OpenDB("HAZMAT")
        Sys.objSecurity = New clsSecurity With {.CompanyID = "T010", .Department = "", .Flags = "", .UserID = "T010"}
        Return Sys
    End Function

    Private Shared Function RunReport(ByVal Sys As clsSystem, ByVal v_strName As String, Optional ByVal v_strFilter As String = "",
                                      Optional ByVal v_lngChemicalID As Long = 0, Optional ByVal v_lngPackageID As Long = 0) As String
        Dim FORM As New frmReports With {.Sys = Sys, .M_strReportName = v_strName, .M_strReportFilter = v_strFilter, .ShipmentID = 810001,
                                         .ChemicalID = v_lngChemicalID, .PackageID = v_lngPackageID, .PrinterName = ""}
        FORM.LoadReport()
        Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(FORM.Base64Report()))
    End Function

    Private Shared Sub MakeShipment(ByVal objDB As clsCommonDBLayer)
        DeleteShipment(objDB)
        objDB.ExecuteSQL("INSERT INTO Shipments (ShipmentID, CompanyID, RegType, ModeID, CustomerID, CustName, CompanyName, EmergencyNum, EmployeeName, ShipDate) " &
                         "VALUES (810001, 'T010', 1, 6, 810001, 'Acme Labs', 'T010 Chemicals', '800-555-0101', 'Pat Shipper', '2025-03-04')")
        objDB.ExecuteSQL("INSERT INTO Customers (CustomerID, CompanyID, OrganizationName, Address, Address2, City, State, PostalCode, Country) VALUES (810001, 'T010', 'Acme Labs', '1 Main St', '', 'Springfield', 'IL', '62701', 'USA')")
        objDB.ExecuteSQL("INSERT INTO ShipPackage (PackageID, ShipmentID, Boxtype, OverPackID, Expected, Ship1732, Ship17313, OverPacked) VALUES (810001, 810001, 'Fiberboard box', 0, 0, 0, 0, 0)")
        objDB.ExecuteSQL("INSERT INTO ShipChemical (ChemicalID, PackageID, ShipmentID, CompanyID, UNNum, DOTName, ShippingName, Class, ClassDOT, PackGroup, QtyAndUnits, Qty, RegType, ModeNum, PackageQTY, ShipmentCount, LTDQTY, ShowSpecBox, USEIDLABELLTDQTY, UseBoxNetQty, UseGrossWeight, ShipMarine, HazardousWaste, ShipExc, ShipNonBulk, AirCargo, NoShippingPapers, ExtendedDesc, AddBasic, Labels) " &
                         "VALUES (810001, 810001, 810001, 'T010', 'UN1090', 'Acetone', 'Acetone', '3', '3', 'II', '1 L', 1, 1, 6, 1, 1, '', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, '', '', '3'), " &
                         "(810002, 810001, 810001, 'T010', 'UN1263', 'Paint', 'Paint', '3', '3', 'III', '4 L', 4, 1, 6, 1, 1, '', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, '', '', '3')")
    End Sub

    Private Shared Sub DeleteShipment(ByVal objDB As clsCommonDBLayer)
        objDB.ExecuteSQL("DELETE FROM ShipChemical WHERE ShipmentID = 810001")
        objDB.ExecuteSQL("DELETE FROM ShipPackage WHERE ShipmentID = 810001")
        objDB.ExecuteSQL("DELETE FROM Shipments WHERE ShipmentID = 810001")
        objDB.ExecuteSQL("DELETE FROM Customers WHERE CustomerID = 810001")
    End Sub

    <Fact>
    Public Sub DeclarationsAndLabelsPrintTheShipmentsHazardLines()
        Dim Sys As clsSystem = NewSys()
        MakeShipment(Sys.objCommonDB)
        Try
            ' FOOTERONLASTPAGE blank runs LaserMultiModalPF, "Y" LaserMultiModal; the air bill is the same declaration.
            For Each strName In {"LaserMultiModal", "LaserMultiModal/Y", "LaserAirBill"}
                Sys("FOOTERONLASTPAGE") = If(strName.EndsWith("/Y"), "Y", "")
                Dim strText As String = RunReport(Sys, Split(strName, "/")(0))
                Assert.Contains("MULTIMODAL DANGEROUS GOODS FORM", strText)
                Assert.Contains("UN1090" & vbCrLf & "Acetone", strText)
                Assert.Contains("UN1263" & vbCrLf & "Paint", strText)
                Assert.Contains("1 Fiberboard box x 4", strText)
            Next
            ' The label is the one chemical's: its UN number and the template barcode, not the other line.
            Dim strLabel As String = RunReport(Sys, "LaserLabel", "", 810001)
            Assert.Contains("*810001*" & vbCrLf & "UN1090", strLabel)
            Assert.DoesNotContain("UN1263", strLabel)
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub EndOfDayReportListsEachChemicalOfTheFilteredShipments()
        Dim Sys As clsSystem = NewSys()
        MakeShipment(Sys.objCommonDB)
        Try
            Dim strText As String = RunReport(Sys, "FedExEndOfDay", "PrintPaperWork.ShipmentID = 810001")
            Assert.Contains("Acetone" & vbCrLf & "1 Fiberboard box" & vbCrLf & "UN1090" & vbCrLf & "II", strText)
            Assert.Contains("Paint" & vbCrLf & "1 Fiberboard box" & vbCrLf & "UN1263" & vbCrLf & "III", strText)
            Assert.Contains("Springfield, IL  62701 USA", strText)
            Assert.Contains("Page 1 of", strText)
            Assert.DoesNotContain("UN1090", RunReport(Sys, "FedExEndOfDay", "PrintPaperWork.ShipmentID = -1"))
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub
    <Fact>
    Public Sub ZZScratch()
        Dim Sys As clsSystem = NewSys()
        MakeShipment(Sys.objCommonDB)
        Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET Material = 'Acetone', Units = 'L', RadioLabelType = '', HazmatDeclared = 0, PkgRevID = 0, Exceptions = '', HazardZone = '', RQ = '', PSNAddOn = 'solution', TechnicalName2 = '(ketone)', UPSPackLimit = 30, ShowUN = 0, UseAirEligibility = 0, TotalVolume = 1, ShipNonBulk = 1, Weight = 5 WHERE ChemicalID = 810001")
        Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET Weight = 8, Units = 'L', RadioLabelType = '', HazmatDeclared = 0, PkgRevID = 0, Exceptions = '', HazardZone = '', RQ = '', ShowUN = 0, UseAirEligibility = 0 WHERE ChemicalID = 810002")
        Sys.objCommonDB.ExecuteSQL("UPDATE ShipPackage SET Label1 = 0, Label2 = 0, Label3 = 0, Label4 = 0, Label5 = 0, Label6 = 0, Label7 = 0, Label8 = 0, Label9 = 0, NumOverPacks = 1, WeightType = 'lbs' WHERE PackageID = 810001")
        Sys.objCommonDB.ExecuteSQL("UPDATE Shipments SET Tendered = 1, COD = 1, TotalCharge = 12.5 WHERE ShipmentID = 810001")
        Try
            Dim r As New ThreeDBox With {.Sys = Sys, .ShipmentID = 810001, .PackageID = 810001, .ReportType = ThreeDBox.ReportTypeType.Box}
            r.Run()
            IO.File.WriteAllText("/tmp/t010_3d.txt", r.Document.ToString())
            IO.File.WriteAllText("/tmp/t010_gb.txt", RunReport(Sys, "LaserGroundBill"))
            Sys("FOOTERONLASTPAGE") = "Y"
            IO.File.WriteAllText("/tmp/t010_gbY.txt", RunReport(Sys, "LaserGroundBill"))
            IO.File.WriteAllText("/tmp/t010_cfr.txt", RunReport(Sys, "FedExCFR"))
            IO.File.WriteAllText("/tmp/t010_iata.txt", RunReport(Sys, "FedExIATA"))
        Finally
            DeleteShipment(Sys.objCommonDB)
        End Try
    End Sub
End Class
