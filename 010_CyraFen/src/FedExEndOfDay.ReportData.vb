' Loads the shipping paperwork rows picked by ReportFilter into a dataset when the report starts,
' and binds that dataset as the report's data source. Each FetchData call then advances m_lngRow,
' so that counter follows the zero-based index of the record being fetched. ReportStart must run
' first, because it binds the data and resets the counter.
Partial Public Class FedExEndOfDay
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub FedExEndOfDay_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Dim sSQL As String

        ' ReportFilter is placed directly after WHERE, so it must be a complete condition. The
        ' inner join on ChemicalID keeps only rows that have a match in PrintPaperWork2. The sort
        ' groups rows by shipment, then overpack (descending), package, AirCargo (descending) and
        ' chemical.
        sSQL = "SELECT PrintPaperWork.EmergencyNum, PrintPaperWork.CustName, PrintPaperWork.ShipmentID, PrintPaperWork.PackageID, PrintPaperWork.ShipEODNumber, PrintPaperWork.CompanyFedExNum, PrintPaperWork.FEDEXEODNUMBER, PrintPaperWork.QtyAndUnits, PrintPaperWork.Name, PrintPaperWork.Address, PrintPaperWork.Class, PrintPaperWork.PackGroup, PrintPaperWork.UNNum, PrintPaperWork.ShipDate, PrintPaperWork.DeptCompanyID, PrintPaperWork.DeptAdd2, PrintPaperWork.CompanyAdd2, PrintPaperWork.DeptAdd1, PrintPaperWork.CompanyAdd1, PrintPaperWork.DeptCity, PrintPaperWork.DeptState, PrintPaperWork.DeptZip, PrintPaperWork.RegType, PrintPaperWork.DeptCountry, PrintPaperWork.CompanyCity, PrintPaperWork.CompanyState, PrintPaperWork.CompanyZip, PrintPaperWork.CompanyCountry, PrintPaperWork.DeptName, PrintPaperWork.CompanyName, PrintPaperWork.DeptFedExNum, PrintPaperWork.City, PrintPaperWork.State, PrintPaperWork.PostalCode, PrintPaperWork.Country, PrintPaperWork.OverPackID, PrintPaperWork.BoxType, PrintPaperWork.PackageQTY, PrintPaperWork.SubsidiaryLabel, PrintPaperWork.NumOverPacks, PrintPaperWork.ShipmentCount, PrintPaperWork.UserField, PrintPaperWork.Labels, PrintPaperWork.ShipMarine, PrintPaperWork.RADIOLABELTYPE, PrintPaperWork.ExtendedDesc, PrintPaperWork.Ship17313, PrintPaperWork.OverPackType, PrintPaperWork2.FedExShipperName, PrintPaperWork.ExplosiveID, PrintPaperWork.DOTName, PrintPaperwork.Auth, PrintPaperwork.ModeID, PrintPaperwork.DeptFEDEXEODNUMBER, PrintPaperwork.ChemicalID, PrintPaperWork.AddBasic FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID WHERE " & ReportFilter & " ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID DESC, PrintPaperWork.PackageID, PrintPaperwork.AirCargo DESC, PrintPaperWork.ChemicalID"

        ' If OpenDataSet does not return True, no data source is bound and m_lngRow keeps its
        ' earlier value.
        If (Sys.objCommonDB.OpenDataSet(sSQL, m_objDataSet, "FedExEndOfDayData") = True) Then
            m_objDataSet.DataSetName = "FedExEndOfDay"
            Me.DataSource = m_objDataSet
            ' This must match the table name "FedExEndOfDayData" passed to OpenDataSet.
            Me.DataMember = "FedExEndOfDayData"
            ' Starting at -1 means the first FetchData call sets the counter to 0, the first row.
            m_lngRow = -1
        End If

    End Sub


    Private Sub FedExEndOfDay_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' After three fetches, m_lngRow is 2, the index of the third row.
        m_lngRow = m_lngRow + 1
    End Sub
End Class
