' Builds a UPS/FedEx end-of-day shipping report. ReportStart loads joined PrintPaperWork rows
' matching ReportFilter into m_objDataSet and binds that table as the report's data source.
' FetchData then advances m_lngRow once per fetched record. The page header takes the carrier name
' from the first row's ModeID, and the page footer shows paging and the signed-in user's name. The
' report footer writes out the m_lng counter fields and a shipment total from a second grouped
' query that uses the same ReportFilter.
Imports CommonDBLayer
Imports CommonSystem

Partial Public Class UPSEndOfDay950
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " Private Functions "
    Private Sub UPSEndOfDay950_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim strSQL As String
        Dim blnRet As Boolean
        ' ReportFilter is inserted as-is after WHERE. The inner join on ChemicalID drops any
        ' PrintPaperWork row that has no matching PrintPaperWork2 row. Class is aliased ClassDOT.
        ' The ordering keeps each shipment's rows together, with higher OverPackID values first
        ' inside a shipment.
        strSQL = "SELECT PrintPaperWork.UPSGround, PrintPaperWork.UPS3Day, PrintPaperWork.UPS2Day, " &
        "PrintPaperWork.UPSAir, PrintPaperWork.ShipmentID, " &
       "PrintPaperWork.PackageID, PrintPaperWork.ModeID, " &
       "PrintPaperWork.QtyAndUnits, PrintPaperWork.ChemicalID, PrintPaperWork.Address, " &
       "PrintPaperWork.City, PrintPaperWork.State, PrintPaperWork.PostalCode, " &
       "PrintPaperWork.Name, PrintPaperWork.ShipDate, PrintPaperWork.Labels, " &
       "PrintPaperWork.RegType, PrintPaperWork.ShipMarine, PrintPaperWork.OverPackID, " &
       "PrintPaperWork.NumOverPacks, PrintPaperWork.ShipmentCount, " &
       "PrintPaperWork.Qty, PrintPaperWork.PackageQTY, PrintPaperWork.BoxType, " &
       "PrintPaperWork.Class As ClassDOT, PrintPaperWork.RadioPack, " &
       "PrintPaperWork.ShipExc, PrintPaperWork.Exceptions, " &
       "PrintPaperWork.ShipNonBulk, PrintPaperWork.NonBulk, PrintPaperWork.BulkShip, " &
       "PrintPaperWork.AirCargo, PrintPaperWork.AddBasic, " &
       "PrintPaperWork.Auth, PrintPaperWork.ExtendedDesc, " &
       "PrintPaperWork.RADIOLABELTYPE, PrintPaperWork.OverPackType, " &
       "PrintPaperWork.Qrequired, PrintPaperWork.Qvalue, PrintPaperWork.FLAGS, " &
       "PrintPaperWork2.EmergencyNum, PrintPaperWork2.FedExShipperName, " &
       "PrintPaperWork.Country, PrintPaperWork.CompanyCountry, " &
"PrintPaperWork.DeptCountry, PrintPaperWork.ShippingName, PrintPaperWork.DOTName " &
       "FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = " &
       "PrintPaperWork.ChemicalID " &
       "WHERE " & ReportFilter &
       " ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID DESC, PrintPaperWork.PackageID, PrintPaperwork.AirCargo DESC, PrintPaperWork.ChemicalID"

        ' When OpenDataSet returns False, DataSource, DataMember and m_lngRow are all left
        ' unchanged.
        blnRet = Sys.objCommonDB.OpenDataSet(strSQL, m_objDataSet, "UPSEndOfDayData")
        'Set the name of the dataset:
        If blnRet = True Then
            m_objDataSet.DataSetName = "UPSEndOfDay"
            'set the datasource to m_objDataSet:
            Me.DataSource = m_objDataSet
            'Set datamember to the name of the table inside the data set:
            Me.DataMember = "UPSEndOfDayData"

            ' Starting at -1 lets the first FetchData increment land on 0, the index of the first
            ' row.
            m_lngRow = -1
        End If
    End Sub
    Private Sub UPSEndOfDay950_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        m_lngRow = m_lngRow + 1
    End Sub
#End Region
#Region " Header and Footer "

#End Region

    Private Sub PageHeader_BeforePrint(sender As Object, e As EventArgs) Handles PageHeader.BeforePrint
        Dim r As DataRow
        If m_objDataSet.Tables(0).Rows.Count > 0 Then
            r = m_objDataSet.Tables(0).Rows((0))
            ' Only the first row is checked. ModeID 6 through 9 gives "United Parcel Service" and
            ' 10 gives "FedEx". Any other value leaves the designed text in place.
            If (r("ModeID") >= 6) And (r("ModeID") <= 9) Then
                Me.txtShipperName.Text = "United Parcel Service"
            ElseIf r("ModeID") = 10 Then
                Me.txtShipperName.Text = "FedEx"
            End If
            ' For ModeID 6 or 15, the shipper name is appended after a comma to whatever the
            ' emergency number box already holds.
            If (Utility.NC(r("ModeID")) = 6) Or (Utility.NC(r("ModeID")) = 15) Then
                Me.txtEmergencyNum.Text = Me.txtEmergencyNum.Text + ", " + Me.txtFedExShipperName.Text
            End If
        End If
    End Sub

    Private Sub PageFooter_BeforePrint(sender As Object, e As EventArgs) Handles PageFooter.BeforePrint
        ' For example, trimmed page values 2 and 5 produce "Page 2 of 5".
        Me.txtPage.Text = "Page " & Trim(Me.txtPageNumber.Text) & " of " & Trim(Me.txtMaxPages.Text)
        Me.txtEmployeeName.Text = Sys.objSecurity.FirstName + " " + Sys.objSecurity.LastName
    End Sub

    Private Sub ReportFooter_BeforePrint(sender As Object, e As EventArgs) Handles ReportFooter.BeforePrint
        Dim objArray As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String

        Me.txtTotGround.Text = m_lngNumGround
        Me.txtTot3Day.Text = m_lng3Day
        Me.txtTot2Day.Text = m_lng2Day
        Me.txtTotNextDay.Text = m_lngNextDay
        Me.txtTotIATA12.Text = m_lngIATA12
        Me.txtTotIATA35.Text = m_lngIATA35
        Me.txtTotIATANextDay.Text = m_lngIATANextDay
        Me.txtTotCargoCFR.Text = m_lngCargoCFR
        Me.txtTotCargoIATA.Text = m_lngCargoIATA
        Me.txtTotPackages.Text = 0

        ' The query returns one row per distinct ShipmentID that matches the filter.
        strSQL = "SELECT Count(*), ShipmentID FROM PrintPaperWork WHERE " & ReportFilter & " GROUP BY ShipmentID"
        If Sys.objCommonDB.OpenArraySet(strSQL, objArray) AndAlso Not objArray.IsEmptySet() Then
            ' The shown total is ArrayCount plus one, so an ArrayCount of 2 displays 3. It stays 0
            ' when the query fails or returns no rows.
            Me.txtTotPackages.Text = objArray.ArrayCount + 1
        End If

    End Sub
End Class
