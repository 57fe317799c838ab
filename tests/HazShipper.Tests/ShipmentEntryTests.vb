Imports Haz_Shipment

''' <summary>
''' Entering a shipment as the wizard does: its material step, and a shipment saved with only what the wizard sets,
''' printed. Rows are made here under company 'T019' (customer 819001, mode 8196, outer packaging 8191).
''' </summary>
Public Class ShipmentEntryTests

    Private Shared Sub Cleanup(ByVal Sys As clsSystem)
        With Sys.objCommonDB
            .ExecuteSQL("DELETE FROM ShipChemical WHERE ShipmentID IN (SELECT ShipmentID FROM Shipments WHERE CompanyID = 'T019')")
            .ExecuteSQL("DELETE FROM ShipPackage WHERE ShipmentID IN (SELECT ShipmentID FROM Shipments WHERE CompanyID = 'T019')")
            .ExecuteSQL("DELETE FROM Shipments WHERE CompanyID = 'T019'")
            .ExecuteSQL("DELETE FROM Customers WHERE CustomerID = 819001")
            .ExecuteSQL("DELETE FROM OuterPackaging WHERE CompanyID = 'T019'")
            .ExecuteSQL("DELETE FROM Modes WHERE ModeID = 8196")
        End With
    End Sub

    ''' <summary>
    ''' The wizard's package step on ValidShip: v_objFill fills its controls (found by name), then Next is clicked.
    ''' Returns whether the step lets the wizard go on.
    ''' </summary>
    Private Shared Function PackageStep(ByVal ValidShip As clsValidShip, ByVal v_objFill As Action(Of Func(Of String, Object))) As Boolean
        Dim frm As New frmShipWizPackage With {.Sys = ValidShip.Sys, .ValidShip = ValidShip}
        frm.Show()
        Try
            Dim Find As Func(Of String, Object) = Function(v_strName) frm.Controls.Find(v_strName, True)(0)
            v_objFill(Find)
            Find("cmdNext").PerformClick()
            Return frm.OK2Continue
        Finally
            frm.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' SHIPPER's shipment of one material of a regulation by a mode, as the wizard holds it before the package step.
    ''' </summary>
    Private Shared Function ShippersMaterial(ByVal v_intRegType As Integer, ByVal v_lngModeID As Long, ByVal v_lngHazmatID As Long) As clsValidShip
        Dim ValidShip As New clsValidShip With {.Sys = NewSys("1", "SHIPPER")}
        ValidShip.Shipment.RegType = v_intRegType : ValidShip.Shipment.ModeID = v_lngModeID
        ValidShip.Chemical.HazmatID = v_lngHazmatID
        Return ValidShip
    End Function

    <Fact>
    Public Sub TheWizardsMaterialStepListsTheDemoMaterialsAndReturnsThePickedOne()
        Dim Sys As clsSystem = NewSys("T019", "T019")
        Dim objShowForDemo As Object = ReadValue(Sys.objHazCommonDB, "SELECT ShowForDemo FROM Hazmat WHERE RegType = 1 AND HazmatID = 1")
        Sys.objHazCommonDB.ExecuteSQL("UPDATE Hazmat SET ShowForDemo = 1 WHERE RegType = 1 AND HazmatID = 1")
        Try
            Sys.g_blnDemo = True
            Dim ValidShip As New clsValidShip With {.Sys = Sys}
            ValidShip.Shipment.RegType = 1
            ' Returning to the step with a material shows it; the demo list offers the materials flagged for the demo.
            Dim frm As New frmShipWizChemical With {.Sys = Sys, .ValidShip = ValidShip, .HazMatID = 1, .ModeDesc = "Ground", .CustomerID = "1"}
            frm.Show()
            Dim Find As Func(Of String, Object) = Function(v_strName) frm.Controls.Find(v_strName, True)(0)
            Assert.Equal(1, Find("flxHazMat").Rows.Count)
            Assert.Equal("UN1090", Find("flxHazMat").Rows(0).Cells(3).Value)
            Assert.True(Find("cboUNNum").ListCount >= 1)
            frm.HazMatID = 0
            Find("cmdNext").PerformClick()
            Assert.True(frm.OK2Continue)
            Assert.Equal(1L, frm.HazMatID)
            frm.Dispose()
        Finally
            Sys.objHazCommonDB.ExecuteSQL("UPDATE Hazmat SET ShowForDemo = " & If(IsNothing(objShowForDemo) OrElse IsDBNull(objShowForDemo), "NULL", CStr(NC(objShowForDemo))) & " WHERE RegType = 1 AND HazmatID = 1")
        End Try
    End Sub

    <Fact>
    Public Sub TheWizardsPackageStepKeepsTheQuantityAndUnitsThatTheScreenAndPapersShow()
        Dim Sys As clsSystem = NewSys("T019", "T019")
        Dim ValidShip As New clsValidShip With {.Sys = Sys}
        ValidShip.Shipment.RegType = 1
        ValidShip.Chemical.HazmatID = 1
        Assert.True(PackageStep(ValidShip, Sub(Find)
                                               Find("txtQty").Value = 2
                                               Find("cboUnitsAbbr").Value(True) = "L"
                                           End Sub))
        Assert.Equal("2 L", ValidShip.Chemical.QtyAndUnits)
    End Sub

    ''' <summary>
    ''' IATA acetone in glass on Passenger (353, 5 L a package): the package step refuses 2 x 4 L, as the Inner Limits
    ''' check does by the glass's IATARegs column, and takes 1 x 4 L with its glass saved.
    ''' </summary>
    <Fact>
    Public Sub TheWizardsPackageStepHoldsIATAAcetoneToItsPassengerLimitAndSavesItsInnerPackaging()
        Dim ValidShip As clsValidShip = ShippersMaterial(2, 201, 101), Sys As clsSystem = ValidShip.Sys
        Dim strError As String = ""
        PackageStep(ValidShip, Sub(Find)
                                   Find("txtInnerQty").Value = 2 : Find("txtQty").Value = 4 : Find("txtWeight").Value = 10 : Find("txtChemicalWeight").Value = 7
                                   Find("optShipNonBulk").Checked = True
                               End Sub)
        Assert.False(ValidShip.ValidPackage(strError))
        Assert.Contains("Greater Than Allowed of 5 L", strError)
        Assert.False(HazShipperCommonAll.CheckQuantityIATA(Sys, ValidShip.Shipment, ValidShip.Package, ValidShip.Chemical, ValidShip.Chemical.InnerPackID, strError))
        ValidShip.Chemical.InnerQty = 1
        Assert.True(ValidShip.ValidPackage(strError), strError)
        Try
            ValidShip.Chemical.SaveChemical()
            Assert.Equal("IP1", ReadValue(Sys.objCommonDB, "SELECT InnerPackID FROM ShipChemical WHERE ChemicalID = " & ValidShip.Chemical.ChemicalID))
        Finally
            Sys.objCommonDB.ExecuteSQL("DELETE FROM ShipChemical WHERE ChemicalID = ?", ValidShip.Chemical.ChemicalID)
        End Try
    End Sub

    ''' <summary>
    ''' IMO acetone by vessel under its packing instruction (P001): the package step refuses a 500 L receptacle by the
    ''' material's inner limit (450 L) and takes 1 x 4 L.
    ''' </summary>
    <Fact>
    Public Sub TheWizardsPackageStepHoldsIMOAcetoneToItsInnerLimit()
        Dim ValidShip As clsValidShip = ShippersMaterial(3, 302, 201)
        Dim strError As String = ""
        Assert.True(PackageStep(ValidShip, Sub(Find)
                                               Find("cboInnerPackID").ListIndex = 0 : Find("txtQty").Value = 500 : Find("cboUnitsAbbr").Value(True) = "L"
                                               Find("txtChemicalWeight").Value = 9 : Find("cboOuterPackID").Value(True) = "4G" : Find("txtWeight").Value = 12
                                           End Sub))
        Assert.False(ValidShip.ValidPackage(strError))
        Assert.Contains("Limit for This Mode is  450 L!", strError)
        ValidShip.Chemical.Qty = 4
        Assert.True(ValidShip.ValidPackage(strError), strError)
    End Sub

    ''' <summary>
    ''' The package step's Inner Limits screen for IMO acetone in a box (P001): the glass bottle's row shows 10 L and the
    ''' plastic one's 30 L; the check the screen runs refuses 11 L in glass and takes 10 L.
    ''' </summary>
    <Fact>
    Public Sub TheInnerLimitsScreenShowsIMOAcetonesP001LimitsAndItsCheckHoldsGlassToThem()
        Dim ValidShip As clsValidShip = ShippersMaterial(3, 302, 201), Sys As clsSystem = ValidShip.Sys
        Dim strError As String = ""
        PackageStep(ValidShip, Sub(Find)
                                   Find("cboInnerPackID").ListIndex = 0 : Find("txtQty").Value = 11 : Find("cboOuterPackID").Value(True) = "4G"
                               End Sub)
        Dim frm As New frmInnerLimits With {.Sys = Sys, .ValidShip = ValidShip}
        frm.Show()
        Dim flxLimits As DataGridView = frm.Controls.Find("flxLimits", True)(0)
        Assert.Equal("10 L", flxLimits.Rows(0).Cells(2).Value)
        Assert.Equal("30 L", flxLimits.Rows(1).Cells(2).Value)
        frm.Dispose()
        ValidShip.Chemical.Qty = 11
        Assert.False(HazShipperCommonAll.CheckQuantityIMO(Sys, ValidShip.Shipment, ValidShip.Package, ValidShip.Chemical, "GL", strError, 1))
        Assert.Contains("allowed amount of  10 L!", strError)
        ValidShip.Chemical.Qty = 10
        Assert.True(HazShipperCommonAll.CheckQuantityIMO(Sys, ValidShip.Shipment, ValidShip.Package, ValidShip.Chemical, "GL", strError, 1), strError)
    End Sub

    ''' <summary>
    ''' The package step's Inner Limits screen for 49-CFR acetone in a box by ground and by FedEx Air: it lists the glass
    ''' and plastic bottles, and the glass one's Exception column shows its limited-quantity limit (173.150, 1 L) from
    ''' CFRRegs; by air a plastic bottle holds 5 L non-bulk (the passenger limit). The step offers that exception (which
    ''' looks up whether its regulation pops up).
    ''' </summary>
    <Theory>
    <InlineData(5, "450 L")>
    <InlineData(12, "5 L")>
    Public Sub TheInnerLimitsScreenListsCFRAcetonesBottlesWithTheExceptionLimitOfCFRRegs(ByVal v_lngModeID As Long, ByVal v_strPlasticNonBulk As String)
        Dim ValidShip As clsValidShip = ShippersMaterial(1, v_lngModeID, 1)
        PackageStep(ValidShip, Sub(Find)
                                   Find("cboOuterPackID").Value(True) = "4G"
                                   Find("optShipExc").PerformClick()
                               End Sub)
        Dim frm As New frmInnerLimits With {.Sys = ValidShip.Sys, .ValidShip = ValidShip}
        frm.Show()
        Dim flxLimits As DataGridView = frm.Controls.Find("flxLimits", True)(0)
        Assert.Equal({"Glass", "Plastic"}, flxLimits.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)))
        Assert.Equal("1 L", flxLimits.Rows(0).Cells(2).Value)
        Assert.Equal(v_strPlasticNonBulk, flxLimits.Rows(1).Cells(3).Value)
        frm.Dispose()
    End Sub

    ''' <summary>IATA sulphuric acid's Inner Limits screen: its LTD QTY column shows the Y840 glass limit, 0.5 L.</summary>
    <Fact>
    Public Sub TheIATAInnerLimitsScreensLTDQTYColumnShowsTheYInstructionsLimit()
        Dim ValidShip As clsValidShip = ShippersMaterial(2, 201, 103)
        PackageStep(ValidShip, Sub(Find) Find("cboOuterPackID").Value(True) = "4G")
        Dim frm As New frmInnerLimits With {.Sys = ValidShip.Sys, .ValidShip = ValidShip}
        frm.Show()
        Assert.Equal("0.5 L", CType(frm.Controls.Find("flxLimits", True)(0), DataGridView).Rows(0).Cells(2).Value)
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' 49-CFR (Ground) and IATA acetone (E2) marked Excepted on the package step: the Excepted row of its code holds an
    ''' inner receptacle to 0.03 L, so the step takes 1 x 0.02 L and refuses 0.04 L.
    ''' </summary>
    <Theory>
    <InlineData(1, 5, 1)>
    <InlineData(2, 201, 101)>
    Public Sub TheWizardsPackageStepHoldsAnExceptedPackageToItsCodesInnerLimit(ByVal v_intRegType As Integer, ByVal v_lngModeID As Long, ByVal v_lngHazmatID As Long)
        Dim ValidShip As clsValidShip = ShippersMaterial(v_intRegType, v_lngModeID, v_lngHazmatID)
        Dim strError As String = ""
        PackageStep(ValidShip, Sub(Find)
                                   Find("optExcepted").Checked = True : Find("cboInnerPackID").ListIndex = 0 : Find("cboOuterPackID").Value(True) = "4G"
                                   Find("txtInnerQty").Value = 1 : Find("txtQty").Value = 0.02 : Find("txtWeight").Value = 1 : Find("txtChemicalWeight").Value = 0.1
                               End Sub)
        Assert.True(ValidShip.ValidPackage(strError), strError)
        ValidShip.Chemical.Qty = 0.04
        Assert.False(ValidShip.ValidPackage(strError))
        Assert.Contains(".03 L!", strError)
    End Sub

    ''' <summary>
    ''' The wizard's material options step for sulphuric acid in packing group I under A4 by passenger aircraft asks for
    ''' its inhalation toxicity: No, picked after an earlier Yes, is what the material keeps.
    ''' </summary>
    <Fact>
    Public Sub TheWizardsOptionsStepKeepsNoInhalationToxicityPickedAfterAnEarlierYes()
        Dim ValidShip As clsValidShip = ShippersMaterial(1, 2, 3)
        ValidShip.Chemical.PKGroup = "I" : ValidShip.Chemical.Special = "A4"
        ValidShip.Chemical.InhalationToxicity = clsChemical.InhalationToxicityTypeType.Mist
        Dim frm As New frmShipWizChemical2 With {.Sys = ValidShip.Sys, .ValidShip = ValidShip}
        frm.Show()
        Try
            Dim Find As Func(Of String, Object) = Function(v_strName) frm.Controls.Find(v_strName, True)(0)
            Assert.True(Find("optMist").Checked)
            Find("optNoneInHale").Checked = True
            Find("cmdNext").PerformClick()
            Assert.Equal(clsChemical.InhalationToxicityTypeType.None, ValidShip.Chemical.InhalationToxicity)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ATemplatesMaterialFromThePackageStepPrintsItsVolumeOnTheBarCodeList()
        Dim Sys As clsSystem = NewSys("T019", "T019")
        Cleanup(Sys)
        Try
            Dim ValidShip As New clsValidShip With {.Sys = Sys}
            With ValidShip
                .Shipment.RegType = 1 : .Shipment.Template = True : .Shipment.TemplateName = "T019 ACETONE"
                .Shipment.SaveShipment()
                .Package.ShipmentID = .Shipment.ShipmentID : .Package.OuterQty = 1
                .Package.SavePackage()
                .Chemical.ShipmentID = .Shipment.ShipmentID : .Chemical.PackageID = .Package.PackageID : .Chemical.HazmatID = 1
            End With
            PackageStep(ValidShip, Sub(Find)
                                       Find("txtQty").Value = 4
                                       Find("cboUnitsAbbr").Value(True) = "L"
                                   End Sub)
            ValidShip.Chemical.SaveChemical()
            Assert.Contains("1 X 4 L", RunReport(Sys, "TemplateBarCodes", "TemplateBarCodes.CompanyID = 'T019'", 0))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub AShipmentSavedAsTheWizardSavesItHasItsCustomersNameAndItsMaterialTheProperShippingName()
        Dim Sys As clsSystem = NewSys("T019", "T019")
        Cleanup(Sys)
        Try
            Sys.objCommonDB.ExecuteSQL("INSERT INTO Customers (CustomerID, CompanyID, OrganizationName, Country) VALUES (819001, 'T019', 'Acme Labs', 'USA')")
            Dim ValidShip As New clsValidShip With {.Sys = Sys}
            ValidShip.Shipment.RegType = 1 : ValidShip.Shipment.CustomerID = "819001"
            ValidShip.Shipment.SaveShipment()
            Assert.Equal("Acme Labs", ReadValue(Sys.objCommonDB, "SELECT CustName FROM Shipments WHERE ShipmentID = " & ValidShip.Shipment.ShipmentID))
            ValidShip.Chemical.HazmatID = 1
            Assert.Equal("Acetone", ValidShip.Chemical.DOTName)
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub AnNOSMaterialSavedWithItsTechnicalNameHasItInTheShippingNameThePapersPrint()
        Dim Sys As clsSystem = NewSys("T019", "T019")
        Cleanup(Sys)
        Try
            Dim ValidShip As New clsValidShip With {.Sys = Sys}
            ValidShip.Shipment.RegType = 1
            ValidShip.Shipment.SaveShipment()
            ValidShip.Chemical.ShipmentID = ValidShip.Shipment.ShipmentID
            ValidShip.Chemical.HazmatID = 2 : ValidShip.Chemical.ProperName = "ethanol"
            ValidShip.Chemical.SaveChemical()
            Assert.Equal("UN1993, Flammable liquids, n.o.s. (ethanol), 3, PG III", ReadValue(Sys.objCommonDB, "SELECT ShippingName FROM ShipChemical WHERE ChemicalID = " & ValidShip.Chemical.ChemicalID))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

    <Fact>
    Public Sub ASavedShipmentPrintsIts3DBoxAndGroundBillWithTheMaterialsShippingName()
        Dim Sys As clsSystem = NewSys("T019", "T019")
        Cleanup(Sys)
        Try
            Sys.objCommonDB.ExecuteSQL("INSERT INTO Customers (CustomerID, CompanyID, OrganizationName, Address, City, State, PostalCode, Country) VALUES (819001, 'T019', 'Acme Labs', '1 Main St', 'Springfield', 'IL', '62701', 'USA')")
            Sys.objCommonDB.ExecuteSQL("INSERT INTO Modes (RegType, ModeID, ModeNum, ModeDesc) VALUES (1, 8196, 5, 'T019 Ground')")
            Sys.objCommonDB.ExecuteSQL("INSERT INTO OuterPackaging (CompanyID, OuterPackID, OuterPack, OuterPapers, RegType, CFRCode, FormType) VALUES ('T019', 8191, '4G', 'Fiberboard box', 1, '4G', 'BOX')")
            ' Only what the wizard's steps set: customer and mode; the material; the package and its quantity.
            Dim ValidShip As New clsValidShip With {.Sys = Sys}
            With ValidShip
                .Shipment.RegType = 1 : .Shipment.ModeID = 8196 : .Shipment.CustomerID = "819001"
                .Shipment.SaveShipment()
                .Package.ShipmentID = .Shipment.ShipmentID : .Package.OuterQty = 1 : .Package.OuterPackID = 8191 : .Package.Weight = 5 : .Package.WeightType = "lbs"
                .Package.SavePackage()
                .Chemical.ShipmentID = .Shipment.ShipmentID : .Chemical.PackageID = .Package.PackageID
                .Chemical.HazmatID = 1 : .Chemical.Qty = 1 : .Chemical.UnitsAbbr = "L" : .Chemical.QtyAndUnits = "1 L"
                .Chemical.SaveChemical()
            End With
            Assert.Equal("UN1090, Acetone, 3, PG II", ReadValue(Sys.objCommonDB, "SELECT ShippingName FROM ShipChemical WHERE ChemicalID = " & ValidShip.Chemical.ChemicalID))
            Assert.Contains("Acetone", RunReport(Sys, "3DBox", "", ValidShip.Shipment.ShipmentID, ValidShip.Package.PackageID))
            Assert.Contains("UN1090, Acetone, 3, PG II", RunReport(Sys, "LaserGroundBill", "", ValidShip.Shipment.ShipmentID, ValidShip.Package.PackageID))
        Finally
            Cleanup(Sys)
        End Try
    End Sub

End Class
