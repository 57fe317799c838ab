Imports HazShipperInterface

''' <summary>
''' A calling program: it adds (or updates) the customer it ships to, hands the interface one order line to open as
''' a shipment, stores the carrier's tracking number on that shipment and opens its shipping papers.
''' </summary>
Module Example

    <STAThread>
    Sub Main()
        Dim objHaz As New clsHazShipperInterface With {.UserID = "shipper", .Password = "SHIPPER", .CompanyID = "1",
                                                       .RegType = Utility.RegTypeType.CFR}

        objHaz.UpdateCustomer("EXAMPLE", "Pat", "Lee", "Example Labs", "2 Lab Road", "", "Columbus", "", "OH", "43004", "USA",
                              "Pat Lee", "Buyer", "614-555-0100", "", "", "", "1", False, "800-424-9300")

        ' The order line: 2 L of acetone in a glass bottle in a 4G box, by ground. The shipment screen opens on it.
        With objHaz
            .xCustomerID = "EXAMPLE" : .xModeID = 5 : .xHazmatID = 1 : .xOuterQty = 1 : .xOuterPackID = 1 : .xWeight = 5 : .xWeightType = "lbs"
            .xShipNonBulk = "Y" : .xInnerQty = 1 : .xQty = 2 : .xInnerPackID = "1" : .xUnitsAbbr = "L" : .xChemicalWeight = 4
        End With
        objHaz.Show()
        Console.WriteLine("Import " & objHaz.ImportNum & ": shipment " & objHaz.ShipmentID & " " & objHaz.InterfaceErrorDescription)
        If objHaz.ShipmentID = 0 Then Exit Sub

        objHaz.UpdateTrackNum(objHaz.ShipmentID, "1Z999AA10123456784")
        Console.WriteLine("Tracking number stored; opening the shipping papers.")
        objHaz.PrintPapers(objHaz.ShipmentID, 0, 0)
    End Sub

End Module
