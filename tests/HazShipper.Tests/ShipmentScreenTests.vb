Imports Haz_Shipment

''' <summary>
''' The shipment screens (db/hazshipper/35_shipment_screens.sql) and each regulation's shipment data
''' (db/hazmat/35_shipment_data.sql, db/hazshipper/36_shipment_data.sql) on the seeded company 1: a shipment is opened
''' from View All Shipments (screen 28's Shipment button) and found by the shipment screen's Search (screen 51), and a
''' shipment of each regulation is saved as the wizard's last step saves it. Rows made here are deleted again.
''' </summary>
Public Class ShipmentScreenTests

    ''' <summary>Shows screen v_lngTable of 007's frmSW as the menu or the shipment screen opens it.</summary>
    Private Shared Function OpenScreen(ByVal Sys As clsSystem, ByVal v_lngTable As Long, ByVal v_strWhere As String) As frmSW
        Dim frm As New frmSW(Sys) With {.objCommonDB = Sys.objCommonDB, .objRefCommonDB = Sys.objRefCommonDB, .TableNumber = v_lngTable, .WhereClause = v_strWhere}
        frm.Show()
        Return frm
    End Function

    ''' <summary>Picks the listed row whose first column reads v_strKey, then presses the record's button captioned v_strButton.</summary>
    Private Shared Sub PickAndPress(ByVal frm As frmSW, ByVal v_strKey As String, ByVal v_strButton As String)
        Dim grd = CType(frm.Controls.Find("grdReference", True)(0), ListView)
        Dim item As ListViewItem = grd.Items.Cast(Of ListViewItem).First(Function(i) i.Text = v_strKey)
        grd.SelectedItems.Clear()
        item.Selected = True
        Dim btn As Button = Nothing
        Dim Find As Action(Of Control) = Sub(c)
                                             For Each child As Control In c.Controls
                                                 If TypeOf child Is Button AndAlso child.Text = v_strButton AndAlso child.Visible Then btn = child
                                                 Find(child)
                                             Next
                                         End Sub
        Find(frm)
        Assert.NotNull(btn)
        btn.PerformClick()
    End Sub

    <Fact>
    Public Sub AShipmentOpensFromViewAllShipmentsAndIsFoundBySearch()
        Dim Sys As clsSystem = NewSys("1", "SHIPPER")
        Dim frm As frmSW = OpenScreen(Sys, 28, "Shipments.CompanyID = '1'")
        Try
            PickAndPress(frm, "11", "Shipment")
            Dim frmShip = Application.OpenForms.OfType(Of frmShipments).FirstOrDefault()
            Assert.NotNull(frmShip)
            Assert.Equal(11, frmShip.ShipmentID)
            Assert.Equal(1, CType(frmShip.Controls.Find("flxPackage", True)(0), DataGridView).Rows.Count)
            Assert.Equal(1, CType(frmShip.Controls.Find("flxChemical", True)(0), DataGridView).Rows.Count)
            frmShip.Close()
        Finally
            frm.Close()
        End Try

        ' The shipment screen's Search lists the materials of the regulation's shipments; Select hands the shipment on.
        ScreenWizardCode.g_lngShipmentID = 0
        frm = OpenScreen(Sys, 51, "PrintPaperwork.CompanyID = '1' AND PrintPaperwork.RegType = 3")
        PickAndPress(frm, "13", "Select")
        Assert.Equal(13, ScreenWizardCode.g_lngShipmentID)
        Assert.False(frm.Visible)
        ScreenWizardCode.g_lngShipmentID = 0
    End Sub

    ''' <summary>View All Shipments (49-CFR), screen 28, lists the 49-CFR shipments and not the seeded IATA, IMO and TDG ones (12-14).</summary>
    <Fact>
    Public Sub ViewAllShipmentsListsOnlyItsRegulation()
        Dim frm As frmSW = OpenScreen(NewSys("1", "SHIPPER"), 28, "Shipments.CompanyID = '1'")
        Try
            Dim lstIDs = CType(frm.Controls.Find("grdReference", True)(0), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
            Assert.Contains("11", lstIDs)
            Assert.Empty(lstIDs.Intersect({"12", "13", "14"}))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A shipment logged to the manifest is refused by the list's delete (the refusal reaches the screen through the
    ''' handlers' ByRef flag) and keeps its package row. Its own IDs, deleted again.
    ''' </summary>
    <Fact>
    Public Sub AShippedShipmentIsNotDeleted()
        Dim Sys As clsSystem = NewSys("1", "SHIPPER")
        Dim blnOK As Boolean = True
        Sys.objCommonDB.ExecuteSQL("INSERT INTO Shipments (ShipmentID, CompanyID, RegType, Template, Log2Manifest) VALUES (?, '1', 1, 0, 1)", 90071)
        Sys.objCommonDB.ExecuteSQL("INSERT INTO ShipPackage (PackageID, ShipmentID) VALUES (?, ?)", 90071, 90071)
        Dim frm As frmSW = OpenScreen(Sys, 28, "Shipments.CompanyID = '1'")
        Try
            SecurityAdminTests.WhileAnswering(Sub()
                                                  For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                      If f.GetType.Name = "MessageBoxForm" Then f.Close()
                                                  Next
                                              End Sub,
                                              Sub() CType(frm.Controls.Find("CtlReference1", True)(0), TorviLin.ctlReference).WrapJustBeforeDelete(28, "ShipmentID", "90071", blnOK, 0))
            Assert.False(blnOK)
            Assert.Equal(1, NC(ReadValue(Sys.objCommonDB, "SELECT Count(*) FROM ShipPackage WHERE ShipmentID = 90071")))
        Finally
            frm.Close()
            Sys.objCommonDB.ExecuteSQL("DELETE FROM ShipPackage WHERE ShipmentID = ?", 90071)
            Sys.objCommonDB.ExecuteSQL("DELETE FROM Shipments WHERE ShipmentID = ?", 90071)
        End Try
    End Sub

    ''' <summary>Deletes a shipment that a test saved, with its packages and materials.</summary>
    Friend Shared Sub DeleteShipment(ByVal Sys As clsSystem, ByVal v_lngShipmentID As Long)
        For Each strTable As String In {"ShipChemical", "ShipPackage", "ShipPackage_audit", "Shipments"}
            Sys.objCommonDB.ExecuteSQL("DELETE FROM " & strTable & " WHERE ShipmentID = ?", v_lngShipmentID)
        Next
    End Sub

    ''' <summary>The text a form shows: its controls' texts, list rows and grid cells.</summary>
    Private Shared Function ShownText(ByVal c As Control) As String
        Dim str As String = c.Text & vbLf
        If TypeOf c Is ListView Then str &= String.Join(vbLf, CType(c, ListView).Items.Cast(Of ListViewItem).SelectMany(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
        If TypeOf c Is DataGridView Then str &= String.Join(vbLf, CType(c, DataGridView).Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(x) CStr(x.Value))))
        For Each child As Control In c.Controls
            str &= ShownText(child)
        Next
        Return str
    End Function

    ''' <summary>
    ''' The shipment screen's S. Provisions (49-CFR, IATA), and IMO's S.Provisions (the Regulations button) and P.
    ''' Instructions, on a shipment of a seeded material: the viewer each opens shows the material's special provisions
    ''' with their texts (49-CFR in 172.102), IMO's P. Instructions also its packing instruction P001. 49-CFR's
    ''' Regulation button on a material shipped non-bulk shows that material's non-bulk section.
    ''' </summary>
    <Theory>
    <InlineData(1, 5, 1, 1, "cmdSProvisions", "172.102", "IB2: IBCs")>
    <InlineData(1, 5, 1, 3, "cmdRegulations", "173.202", "in packing group II.")>
    <InlineData(2, 201, 11, 102, "cmdSProvisions", "A3", "meets the criteria of no class or division")>
    <InlineData(3, 302, 21, 202, "cmdRegulations", "955", "2.3.2.5")>
    <InlineData(3, 302, 21, 202, "cmdSProvisions", "P001", "glass up to 10 L")>
    Public Sub SProvisionsShowTheMaterialsProvisionsAndTheirTexts(ByVal v_intRegType As Integer, ByVal v_lngModeID As Long, ByVal v_lngOuterPackID As Long, ByVal v_lngHazmatID As Long,
                                                                  ByVal v_strButton As String, ByVal v_strCode As String, ByVal v_strText As String)
        Dim Sys As clsSystem = NewSys("1", "SHIPPER")
        Dim ValidShip As New clsValidShip With {.Sys = Sys}, strShown As String = Nothing
        Try
            With ValidShip
                .Shipment.RegType = v_intRegType : .Shipment.ModeID = v_lngModeID : .Shipment.CustomerID = "1"
                .Shipment.SaveShipment()
                .Package.ShipmentID = .Shipment.ShipmentID : .Package.OuterQty = 1 : .Package.OuterPackID = v_lngOuterPackID
                .Package.SavePackage()
                .Chemical.ShipmentID = .Shipment.ShipmentID : .Chemical.PackageID = .Package.PackageID
                .Chemical.HazmatID = v_lngHazmatID : .Chemical.IMOInstruction = "P001" : .Chemical.ShipNonBulk = True
                .Chemical.SaveChemical()
            End With
            HazShipment.ShowShipment(Sys, v_intRegType, ValidShip.Shipment.ShipmentID)
            Dim frmShip = Application.OpenForms.OfType(Of frmShipments).First()
            SecurityAdminTests.WhileAnswering(Sub()
                                                  For Each frm In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f IsNot frmShip).ToList()
                                                      If strShown Is Nothing Then strShown = ShownText(frm)
                                                      frm.Close()
                                                  Next
                                              End Sub, Sub() CType(frmShip.Controls.Find(v_strButton, True)(0), Button).PerformClick())
            frmShip.Close()
            Assert.Contains(v_strCode, strShown)
            Assert.Contains(v_strText, strShown)
        Finally
            DeleteShipment(Sys, ValidShip.Shipment.ShipmentID)
        End Try
    End Sub

    ''' <summary>
    ''' The provisions' text window (IMO's P. Instructions, IATA's Expand) keeps the size a window manager gives it, its
    ''' text filling it, instead of growing past it on each layout (under a window manager that holds the size, for ever).
    ''' </summary>
    <Fact>
    Public Sub TheProvisionsTextWindowKeepsTheSizeItIsGiven()
        Dim frm As New frmSProvisionsExpand With {.SPCode = "A3", .SPDescription = "A3"}
        frm.Show()
        frm.Size = New Drawing.Size(800, 600)
        Application.DoEvents()
        Assert.Equal(800, frm.Width)
        frm.Close()
    End Sub

    ''' <summary>An IATA provision picked on S. Provisions (double-clicked to YES, then OK) is saved by its code, as the papers look it up.</summary>
    <Fact>
    Public Sub AnIATAProvisionPickedOnSProvisionsIsSavedByItsCode()
        Dim Sys As clsSystem = NewSys("1", "SHIPPER")
        Dim frm As New frmSProvisions With {.Sys = Sys, .SpecialProvisions = "A3", .ShipmentID = 12, .PackageID = 12, .ChemicalID = 12}
        frm.Show()
        Try
            CType(frm.Controls.Find("grdSProvisions", True)(0), DataGridView).Rows(0).Cells(0).Value = "YES"
            CType(frm.Controls.Find("cmdOK", True)(0), Button).PerformClick()
            Assert.Equal("A3", ReadValue(Sys.objCommonDB, "SELECT RegulationID FROM SpecialProvisions WHERE ChemicalID = 12"))
        Finally
            Sys.objCommonDB.ExecuteSQL("DELETE FROM SpecialProvisions WHERE ChemicalID = 12")
        End Try
    End Sub

    ''' <summary>
    ''' A shipment of each regulation, with its seeded mode, packaging and material, saved as the wizard's last step
    ''' saves it (shipment, package, material, then the whole shipment's validation) is valid.
    ''' </summary>
    <Theory>
    <InlineData(1, 5, 1, "1", 1, "1")>
    <InlineData(2, 201, 11, "IP1", 101, "1")>
    <InlineData(3, 302, 21, "GL", 201, "2")>
    <InlineData(4, 401, 31, "GL", 301, "2")>
    Public Sub AShipmentOfEachRegulationSavesValid(ByVal v_intRegType As Integer, ByVal v_lngModeID As Long, ByVal v_lngOuterPackID As Long,
                                                   ByVal v_strInnerPackID As String, ByVal v_lngHazmatID As Long, ByVal v_strCustomerID As String)
        Dim Sys As clsSystem = NewSys("1", "SHIPPER")
        Dim ValidShip As New clsValidShip With {.Sys = Sys}
        Dim strErrors As String = ""
        Try
            With ValidShip
                .Shipment.RegType = v_intRegType
                .Shipment.ModeID = v_lngModeID
                .Shipment.CustomerID = v_strCustomerID
                Sys.objCommonDB.BeginTrans()
                .Shipment.SaveShipment()
                .Package.ShipmentID = .Shipment.ShipmentID
                .Package.OuterQty = 1
                .Package.OuterPackID = v_lngOuterPackID
                .Package.Weight = 3
                .Package.WeightType = "lbs"
                .Package.SavePackage()
                .Chemical.ShipmentID = .Shipment.ShipmentID
                .Chemical.PackageID = .Package.PackageID
                .Chemical.HazmatID = v_lngHazmatID
                .Chemical.InnerPackaging_RowID = NC(ReadValue(Sys.objCommonDB, "SELECT RowID FROM InnerPackaging WHERE CompanyID = '1' AND RegType = " & v_intRegType & " AND InnerPackID = '" & v_strInnerPackID & "'"))
                .Chemical.InnerPackID = v_strInnerPackID
                .Chemical.UnitsAbbr = "L"
                .Chemical.InnerQty = 1
                .Chemical.Qty = 1
                .Chemical.Weight = 2
                .Chemical.ShipNonBulk = True
                ' IMO and TDG: the packing instruction the wizard's package step picks from Hazmat_IMO/TDG_Packing.
                If v_intRegType >= 3 Then .Chemical.IMOInstruction = "P001"
                .Chemical.SaveChemical()
                Dim blnValid As Boolean = HazShipperCommon.ValidShipment(Sys, .Shipment.ShipmentID, strErrors, Nothing, False, 0, "", "", "", "", 0, "", False, "", 0)
                Sys.objCommonDB.CommitTrans()
                Assert.True(blnValid, strErrors)
                Assert.Equal("UN1090", ReadValue(Sys.objCommonDB, "SELECT UNNum FROM ShipChemical WHERE ShipmentID = " & .Shipment.ShipmentID))
                Assert.Equal(1, NC(ReadValue(Sys.objCommonDB, "SELECT ValidShip FROM Shipments WHERE ShipmentID = " & .Shipment.ShipmentID)))
            End With
        Finally
            DeleteShipment(Sys, ValidShip.Shipment.ShipmentID)
        End Try
    End Sub

End Class
