' Lays out the report's controls as event-capable fields and loads the report's rows when the
' report starts. On ReportStart, one query joins the two paperwork tables on ChemicalID for a
' single shipment and orders the rows by overpack, package and chemical. If the data set opens, it
' becomes the report's data source, and its result table is chosen as the data member. If it does
' not open, no source is assigned here.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class LaserMultiModal
    Inherits SectionReport

    ''' <summary>
    ''' Every control below is declared WithEvents so that Handles clauses can attach to its events.
    ''' The names are used as they stand.
    ''' </summary>
    Private WithEvents Line22 As Line
    Private WithEvents Line92 As Line
    Private WithEvents Line94 As Line
    Private WithEvents Line95 As Line
    Private WithEvents Line96 As Line
    Private WithEvents Line97 As Line
    Private WithEvents Line98 As Line
    Private WithEvents Line100 As Line
    Private WithEvents Line83 As Line
    Private WithEvents Line84 As Line
    Private WithEvents Line86 As Line
    Private WithEvents Line87 As Line
    Private WithEvents Line88 As Line
    Private WithEvents Line89 As Line
    Private WithEvents Line90 As Line
    Private WithEvents txtOverPackMarkings As TextBox
    Private WithEvents txtShipmentCount2 As TextBox
    Private WithEvents txtOverPackType2 As TextBox
    Private WithEvents txtClass2 As TextBox
    Private WithEvents txtQRequired As TextBox
    Private WithEvents txtQValue As TextBox
    Private WithEvents txtSumOfQ As TextBox
    Private WithEvents txtOverPackID As TextBox
    Private WithEvents txtPackageQty As TextBox
    Private WithEvents txtGrossWeight As TextBox
    Private WithEvents txtOverPackID2 As TextBox
    Private WithEvents txtOverPackID4 As TextBox
    Private WithEvents txtOverPackMarkings4 As TextBox
    Private WithEvents txtUseGrossWeight As TextBox
    Private WithEvents txtNumOverPacks2 As TextBox
    Private WithEvents txtOverPackID5 As TextBox
    Private WithEvents txtTotalGrossWeight As TextBox
    Private WithEvents txtRQ As TextBox
    Private WithEvents txtSubsidiaryLabel As TextBox
    Private WithEvents txtFlashPoint As TextBox
    Private WithEvents txtShipMarine As TextBox
    Private WithEvents txtExpected As TextBox
    Private WithEvents txtRadioTypeDesc As TextBox
    Private WithEvents txtShipmentCount As TextBox
    Private WithEvents txtQty As TextBox
    Private WithEvents txtPackageQty2 As TextBox
    Private WithEvents txtBoxType As TextBox
    Private WithEvents txtIMOShowInnerQty As TextBox
    Private WithEvents txtLithiumBatteries As TextBox
    Private WithEvents txtLithiumCells As TextBox
    Private WithEvents txtMaterialInnerQty As TextBox
    Private WithEvents txtChemicalWeight As TextBox
    Private WithEvents txtUnits As TextBox
    Private WithEvents txtInnerPack As TextBox
    Private WithEvents txtExtendedDesc As TextBox
    Private WithEvents txtRegType As TextBox
    Private WithEvents txtRadioPack As TextBox
    Private WithEvents TextBox5 As TextBox
    Private WithEvents ReportHeader1 As ReportHeader
    Private WithEvents ReportFooter1 As ReportFooter
    Private WithEvents Label1 As Label
    Private WithEvents Label2 As Label
    Private WithEvents txtIMOShowGrossWeight As TextBox
    Private WithEvents txtIMOShowGrossWeight2 As TextBox
    Private WithEvents txtOverPackID3 As TextBox
    Private WithEvents imgFacsig As Picture
    Private WithEvents txtEmployeeID As TextBox
    Private WithEvents txtChemicalID As TextBox
    Private WithEvents Line38 As Line
    Private WithEvents txtOverPackQty As TextBox

    ''' <summary>
    ''' ReportStart fires before the report reads any rows, so a DataSource and DataMember assigned
    ''' here apply to the whole run.
    ''' </summary>
    Private Sub LaserMultiModal_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' Starts as Nothing and is read only after OpenDataSet reports success.
        Dim objData As DataSet = Nothing
        ' The INNER JOIN keeps only PrintPaperWork rows whose ChemicalID has a match in
        ' PrintPaperWork2, and it repeats a row once for each match. Class comes back under the
        ' alias ClassDOT, so anything reading the result must use that name. ShipmentID is placed
        ' into the text without quotes, so its text must form a numeric literal. The WHERE clause
        ' fixes a single ShipmentID, so the ordering effectively begins at OverPackID descending.
        ' For example, overpack 3 rows come before overpack 2 rows, then overpack 1, each group
        ' sorted by PackageID and then ChemicalID.
        Dim SQL As String = "SELECT PrintPaperWork.CompanyName, PrintPaperWork.CompanyCity, PrintPaperWork.CompanyState, PrintPaperWork.ReferenceNum, " &
            "PrintPaperWork.Address, PrintPaperWork.Address2, PrintPaperWork.Class As ClassDOT, PrintPaperWork.PackGroup, PrintPaperWork.PackageQTY, PrintPaperWork.BoxType, " &
            "PrintPaperWork.Qty, PrintPaperWork.PackageID, PrintPaperWork.OverPackType, PrintPaperWork.ShipmentCount, PrintPaperWork.EmployeeName, PrintPaperWork.RegType, " &
            "PrintPaperWork.Country, PrintPaperWork.Qvalue, PrintPaperWork.RadioTypeDesc, PrintPaperWork.Qrequired, PrintPaperWork.ChemicalID, " &
            "PrintPaperWork.CustomerFirstName, PrintPaperWork.CustomerLastName, PrintPaperWork.EmployeeTitle, PrintPaperWork.CompanyCountry, " &
            "PrintPaperWork.Name, PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID, PrintPaperWork.QtyAndUnits, PrintPaperWork.NumOverPacks, " &
            "PrintPaperWork.SubsidiaryLabel, PrintPaperWork.ChemicalWeight, PrintPaperWork.OverPackMarkings, PrintPaperWork.MaterialInnerQty, " &
            "PrintPaperWork.UseGrossWeight, PrintPaperWork.GrossWeight, PrintPaperWork.ExtendedDesc, PrintPaperWork.DeptCompanyID, PrintPaperWork.DeptName, " &
            "PrintPaperWork.DeptAdd1, PrintPaperWork.CompanyAdd1, PrintPaperWork.DeptAdd2, PrintPaperWork.CompanyAdd2, PrintPaperWork.DeptCity, " &
            "PrintPaperWork.DeptState, PrintPaperWork.DeptZip, PrintPaperWork.DeptCountry, PrintPaperWork.CompanyZip, PrintPaperWork.DeptPhone, " &
            "PrintPaperWork.CompanyPhone, PrintPaperWork.ShipMarine, PrintPaperWork.AddBasic, PrintPaperWork.FlashPoint, PrintPaperWork.AirCargo, PrintPaperWork.ModeNum, " &
            "PrintPaperWork.PhoneNumber, PrintPaperWork.EmergencyNum, PrintPaperWork2.MULTI2, PrintPaperWork2.MULTI5, PrintPaperWork2.MULTI10, " &
            "PrintPaperWork2.MULTI11, PrintPaperWork2.MULTI12, PrintPaperWork2.MULTI13, PrintPaperWork2.MULTI15, PrintPaperWork2.MULTI16, " &
            "PrintPaperWork2.MULTI17, PrintPaperWork2.MULTI18, PrintPaperWork2.MULTI19, PrintPaperWork2.MULTI201, PrintPaperWork2.MULTI202, " &
            "PrintPaperWork2.MULTI203, PrintPaperWork2.MULTI211, PrintPaperWork2.MULTI212, PrintPaperWork.City, PrintPaperWork.State, " &
            "PrintPaperWork.PostalCode, PrintPaperWork.RQ, PrintPaperWork.UNNum, PrintPaperWork.IMOInstruction, PrintPaperWork.RadioPack, PrintPaperWork.EXPECTED, PrintPaperWork.Units, PrintPaperWork2.IMOShowInnerQty, PrintPaperWork2.IMOShowGrossWeight, PrintPaperWork.LTDQTY, PrintPaperWork2.InnerPack, PrintPaperWork.LithiumCells, PrintPaperWork.LithiumBatteries, PrintPaperWork.Handling, PrintPaperWork.ShippingName, PrintPaperWork.EmployeeID, PrintPaperWork.DOTName, PrintPaperwork.OverPackQty " &
            "FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID " &
            "WHERE PrintPaperWork.ShipmentID = " & ShipmentID & " ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID DESC, PrintPaperWork.PackageID, PrintPaperWork.ChemicalID"
        ' The third argument names the result table, and DataMember below must use the same name
        ' or the report binds to no table. When the call returns False, the report's existing
        ' source is left untouched.
        If Sys.objCommonDB.OpenDataSet(SQL, objData, "ReportData") Then
            ' This names the data set itself, which is separate from the "ReportData" table name
            ' that the binding relies on.
            objData.DataSetName = "Report"
            Me.DataSource = objData
            ' DataMember selects the "ReportData" table inside the data set. It must stay in step
            ' with the table name passed to OpenDataSet above.
            Me.DataMember = "ReportData"
        End If
    End Sub

End Class
