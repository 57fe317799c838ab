Imports CyraFen

''' <summary>
''' Printing on MariaDB: the layer's quoting of Access's bracketed names, and the reports that the NOTOC, check list,
''' certification and list menu items run (through frmReports, as RunReport opens it), on rows made here
''' (CompanyID 'T020', IDs 820001...). The text the reports' own code put into their controls is read back from the export.
''' </summary>
Public Class PrintingTests

    ''' <summary>
    ''' RunReport prints for shipment 820001 unless told otherwise, and passes the check list type
    ''' by name. It returns the text of the exported report, which the tests search.
    ''' </summary>
    Private Shared Function RunReport(ByVal Sys As clsSystem, ByVal v_strName As String, Optional ByVal v_strFilter As String = "",
                                      Optional ByVal v_strCheckListType As String = "", Optional ByVal v_lngShipmentID As Long = 820001) As String
        Return TestDB.RunReport(Sys, v_strName, v_strFilter, v_lngShipmentID, v_strCheckListType:=v_strCheckListType)
    End Function

    ''' <summary>An air (RegType 2) shipment of acetone, logged to the manifest and not yet posted, as the NOTOC reads it.</summary>
    Private Shared Sub MakeShipment(ByVal objDB As clsCommonDBLayer)
        ' The rows use fixed keys (820001, 'T020'), so rows left behind by an earlier failed run
        ' are deleted first, before the inserts could collide with them.
        DeleteRows(objDB)
        ' Cancel, Hold, Template and Posted are 0 and Log2Manifest is 1, which is exactly what the
        ' Captain filter below asks for. RegType 2 is also what the Int Air template filter
        ' matches.
        objDB.ExecuteSQL("INSERT INTO Shipments (ShipmentID, CompanyID, RegType, ModeID, CustomerID, CustName, CompanyName, EmergencyNum, EmployeeName, ShipDate, " &
                         "CancelShipment, HoldShipment, Template, Posted, Log2Manifest, WayBill, AirportDep, AirportArr) " &
                         "VALUES (820001, 'T020', 2, 7, 820001, 'Acme Labs', 'T020 Chemicals', '800-555-0101', 'Pat Shipper', '2025-03-04', 0, 0, 0, 0, 1, '020-1234', 'PHL', 'ORD')")
        objDB.ExecuteSQL("INSERT INTO Customers (CustomerID, CompanyID, OrganizationName, City, State, PostalCode, Country) VALUES (820001, 'T020', 'Acme Labs', 'Springfield', 'IL', '62701', 'USA')")
        objDB.ExecuteSQL("INSERT INTO ShipPackage (PackageID, ShipmentID, Boxtype, OuterQty, OverPackID, Expected, Ship1732, Ship17313, OverPacked, NumOverPacks, WeightType, Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9) " &
                         "VALUES (820001, 820001, 'Fiberboard box', 1, 0, 0, 0, 0, 0, 1, 'lbs', 0, 0, 0, 0, 0, 0, 0, 0, 0)")
        ' The company UPS number (20201) and the department UPS number (20202) differ, so a test
        ' can tell which one a query or report read. Auth 'A20' is what the FedEx certification
        ' test looks for.
        objDB.ExecuteSQL("INSERT INTO ShipChemical (ChemicalID, PackageID, ShipmentID, CompanyID, UNNum, DOTName, ShippingName, Class, ClassDOT, PkGroup, QtyAndUnits, Qty, RegType, LTDQTY, UseBoxNetQty, UseGrossWeight, " &
                         "ShipMarine, HazardousWaste, ShipExc, ShipNonBulk, AirCargo, NoShippingPapers, ExtendedDesc, AddBasic, Labels, Auth, CompanyUPSNum, DeptUPSNum) " &
                         "VALUES (820001, 820001, 820001, 'T020', 'UN1090', 'Acetone', 'Acetone', '3', '3', 'II', '1 L', 1, 2, '', 0, 0, 0, 0, 0, 0, 0, 0, '', '', '3', 'A20', 20201, 20202)")
    End Sub

    ''' <summary>
    ''' Rows are removed by the same keys that MakeShipment uses.
    ''' </summary>
    Private Shared Sub DeleteRows(ByVal objDB As clsCommonDBLayer)
        objDB.ExecuteSQL("DELETE FROM ShipChemical WHERE CompanyID = 'T020'")
        objDB.ExecuteSQL("DELETE FROM ShipPackage WHERE ShipmentID = 820001")
        objDB.ExecuteSQL("DELETE FROM Shipments WHERE CompanyID = 'T020'")
        objDB.ExecuteSQL("DELETE FROM Customers WHERE CustomerID = 820001")
        objDB.ExecuteSQL("DELETE FROM Departments WHERE CompanyID = 'T020'")
        ' The saved check list details are found through their CheckListsSaved rows, so they must
        ' be deleted before those rows. Once the parents are gone, the subquery matches nothing
        ' and the details stay.
        objDB.ExecuteSQL("DELETE FROM CheckListsSavedDetail WHERE CheckListsSaved_RowID IN (SELECT RowID FROM CheckListsSaved WHERE ShipmentID = 820001)")
        objDB.ExecuteSQL("DELETE FROM CheckListsSaved WHERE ShipmentID = 820001")
    End Sub

    <Fact>
    Public Sub BracketedNamesReachMariaDBAndQuotedTextStays()
        Dim objDB As clsCommonDBLayer = OpenDB("HazShipper")
        MakeShipment(objDB)
        Try
            ' The Access-style bracketed name [DeptUPS#] must reach MariaDB as a column it can
            ' read. Getting 20202, and not 20201, shows it resolved to the department number.
            Assert.Equal(20202, CInt(ReadValue(objDB, "SELECT PrintPaperWork.[DeptUPS#] As DeptUPSNum FROM PrintPaperWork WHERE PrintPaperWork.ShipmentID = 820001")))
            ' Brackets and double quotes inside a quoted SQL literal must come back untouched, as
            ' the text [UPS#] "x".
            Assert.Equal("[UPS#] ""x""", ReadValue(objDB, "SELECT '[UPS#] ""x""' FROM PrintPaperWork WHERE ShipmentID = 820001"))
            ' The UPS laser form reads the company's account number through [UPS#]; by UPS air (49-CFR mode 7).
            Dim Sys As clsSystem = NewSys("T020", "T020")
            ' With RegType 1 and ModeID still 7, the laser form must print the company number
            ' 20201 that it reads through [UPS#].
            objDB.ExecuteSQL("UPDATE Shipments SET RegType = 1 WHERE ShipmentID = 820001")
            Assert.Contains("20201", RunReport(Sys, "UPSLaserForm"))
        Finally
            DeleteRows(objDB)
        End Try
    End Sub

    <Fact>
    Public Sub CaptainPrintsTheNOTOCOfTheFilteredShipments()
        Dim Sys As clsSystem = NewSys("T020", "T020")
        MakeShipment(Sys.objCommonDB)
        Try
            ' The filter that ClientServerCode.ShowNOTOC hands RunReport with the name "Captain".
            Dim strFilter As String = "PrintPaperWork.CancelShipment = 0 AND PrintPaperWork.HoldShipment = 0 AND PrintPaperWork.RegType = 2 AND PrintPaperWork.Template = 0 AND PrintPaperWork.CompanyID = 'T020' AND PrintPaperWork.Posted = 0 AND PrintPaperWork.Log2Manifest <> 0"
            ' The same filter is run before and after posting, so the second run shows that the
            ' report really applies its filter. Posting fails the Posted = 0 condition and drops
            ' the shipment.
            Dim strText As String = RunReport(Sys, "Captain", strFilter)
            Assert.Contains("UN1090", strText)
            Sys.objCommonDB.ExecuteSQL("UPDATE Shipments SET Posted = 1 WHERE ShipmentID = 820001")
            Assert.DoesNotContain("UN1090", RunReport(Sys, "Captain", strFilter))
        Finally
            DeleteRows(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub CheckListPrintsItsItemsAndTheSavedComments()
        Dim Sys As clsSystem = NewSys("T020", "T020")
        MakeShipment(Sys.objCommonDB)
        Try
            ' Shipment 0 means no shipment: the "NON-RADIOACTIVE CFR" list prints its own items,
            ' and the shipper's declaration item must not be among them.
            Dim strText As String = RunReport(Sys, "Checklists", "", "NON-RADIOACTIVE CFR", 0)
            Assert.Contains("SHIPPING PAPERS", strText)
            Assert.Contains("Each package is marked and labelled", strText)
            Assert.DoesNotContain("shipper's declaration", strText)
            ' A saved check list for shipment 820001 lets the next run print the stored comment,
            ' and the waybill '020-1234' from the shipment row, next to the "NON-RADIOACTIVE"
            ' items.
            Sys.objCommonDB.ExecuteSQL("INSERT INTO CheckListsSaved (CheckListType, ShipmentID, Comments, EmployeeID, CreatedDate) VALUES ('NON-RADIOACTIVE', 820001, 'T020 checked at dock 4', 'T020', '2025-03-04 10:30:00')")
            strText = RunReport(Sys, "Checklists", "", "NON-RADIOACTIVE")
            Assert.Contains("Two copies of the shipper's declaration", strText)
            Assert.Contains("T020 checked at dock 4", strText)
            Assert.Contains("020-1234", strText)
        Finally
            DeleteRows(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub FedExCertificationPrintsTheAuthorization()
        Dim Sys As clsSystem = NewSys("T020", "T020")
        MakeShipment(Sys.objCommonDB)
        Try
            ' The filter limits the report to the one shipment. The text ", A20" is the
            ' authorization written after other text on the same line.
            Dim strText As String = RunReport(Sys, "FedExEndOfDay950", "PrintPaperWork.ShipmentID = 820001")
            Assert.Contains("UN1090", strText)
            Assert.Contains(", A20", strText)
        Finally
            DeleteRows(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub BarCodeListPrintsTheCompanysTemplatesOfTheRegulation()
        Dim Sys As clsSystem = NewSys("T020", "T020")
        MakeShipment(Sys.objCommonDB)
        Try
            ' The shipment becomes a template named 'T020 ACETONE' while keeping RegType 2 from
            ' MakeShipment.
            Sys.objCommonDB.ExecuteSQL("UPDATE Shipments SET Template = 1, TemplateName = 'T020 ACETONE' WHERE ShipmentID = 820001")
            ' The filter that HazShipperOnly.PrintTemplateBarCodes gives for Int Air (RegType 2).
            Assert.Contains("T020 ACETONE", RunReport(Sys, "TemplateBarCodes", "TemplateBarCodes.CompanyID = 'T020' AND TemplateBarCodes.RegType = 2"))
            ' The same company with RegType 1 must leave the template out, so the list follows the
            ' regulation in its filter.
            Assert.DoesNotContain("T020 ACETONE", RunReport(Sys, "TemplateBarCodes", "TemplateBarCodes.CompanyID = 'T020' AND TemplateBarCodes.RegType = 1"))
        Finally
            DeleteRows(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub CustomerListPrintsEachCustomersIDAsItsBarCode()
        Dim Sys As clsSystem = NewSys("T020", "T020")
        MakeShipment(Sys.objCommonDB)
        Try
            ' The filter of HazShipperOnly.PrintCustomerList: the ID shows in its field and in the bar code bound to it.
            Dim strText As String = RunReport(Sys, "CustomerList", "Customers.CompanyID = 'T020'")
            ' The export must show the bar code's value, not the control's name.
            Assert.DoesNotContain("Barcode1", strText)
            ' Splitting on LF and trimming each line also drops any CR. Exactly two lines equal to
            ' "820001" are expected: the ID field and the bar code bound to it.
            Assert.Equal(2, strText.Split(CChar(vbLf)).Count(Function(l) l.Trim() = "820001"))
        Finally
            DeleteRows(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub UPSFormOfADepartmentsShipmentPrintsWithoutItsOwnUPSNumber()
        Dim Sys As clsSystem = NewSys("T020", "T020")
        MakeShipment(Sys.objCommonDB)
        Try
            ' A 49-CFR UPS ground shipment of a department, its material saved without the flags the app never writes
            ' (ShowSpecBox) nor a department UPS number.
            Sys.objCommonDB.ExecuteSQL("INSERT INTO Departments (CompanyID, Department) VALUES ('T020', 'T020 DOCK')")
            ' ModeID 6 changes the mode from the air mode 7 to the UPS ground mode named in the
            ' comment above.
            Sys.objCommonDB.ExecuteSQL("UPDATE Shipments SET RegType = 1, ModeID = 6, Department = 'T020 DOCK' WHERE ShipmentID = 820001")
            ' With DeptUPSNum NULL, the form must still print the material name and the customer.
            Sys.objCommonDB.ExecuteSQL("UPDATE ShipChemical SET RegType = 1, DeptUPSNum = NULL WHERE ChemicalID = 820001")
            Dim strText As String = RunReport(Sys, "UPSForm")
            Assert.Contains("Acetone,", strText)
            Assert.Contains("Acme Labs", strText)
        Finally
            DeleteRows(Sys.objCommonDB)
        End Try
    End Sub

    <Fact>
    Public Sub TheShipmentControlsCertificationsAreFedExsAndUPSs()
        ' ctlHaz_Shipment.PrintFedExCert and PrintUPSCert (the interface's) ask DetermineCert for CertID 1 and 2.
        Dim Sys As clsSystem = NewSys("T020", "T020")
        ' Each clsCert gets only Sys and a CertID; Init works out the report name and regulation
        ' from them.
        Dim objFedEx As New Haz_Shipment.clsCert With {.Sys = Sys, .CertID = 1}
        Dim objUPS As New Haz_Shipment.clsCert With {.Sys = Sys, .CertID = 2}
        objFedEx.Init()
        objUPS.Init()
        ' CertID 1 must give the FedEx report and CertID 2 the UPS report, and the UPS
        ' certification must come out as RegType 1.
        Assert.Equal({"FedExEndOfDay", "UPSEndOfDay"}, {objFedEx.ReportName, objUPS.ReportName})
        Assert.Equal(1, objUPS.RegType)
    End Sub

End Class
