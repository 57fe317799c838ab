' Builds and binds the data for a UPS end-of-day report. When the report starts, one SELECT joins
' PrintPaperWork to PrintPaperWork2 on ChemicalID and narrows the rows by ReportFilter when that
' is set. The result is loaded through Sys.objCommonDB into m_objDataSet as the table
' UPSEndOfDayData, which then becomes the report's data source. As the report fetches records,
' FetchData advances m_lngRow, so the two handlers share that counter as well as the dataset.
' ReportFilter is read only once, at ReportStart, so it must hold its final value before the
' report runs.
Imports CommonDBLayer
Imports GrapeCity.ActiveReports.Rendering

Partial Public Class UPSEndOfDay
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The inner join keeps only PrintPaperWork rows whose ChemicalID has a match in
    ''' PrintPaperWork2, and a ChemicalID matched by two PrintPaperWork2 rows yields two report
    ''' rows. The Class column comes back renamed as ClassDOT, so fields must bind to that name.
    ''' ReportFilter is pasted into the SQL text as it stands, so it must be a complete condition
    ''' written against the PrintPaperWork and PrintPaperWork2 names.
    ''' </summary>
    Private Sub UPSEndOfDay_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        '**********************************************************************************
        'Routine Name	            ReportStart
        '
        'Return Values
        '   None    
        '
        'Parameters
        '   sender      Object      Control that caused the event 
        '   e           EventArgs   Any argments passed to the event 
        '
        'Date        Revision#    Reason
        '*********************************************************************************************
        '12/22/2016  1.00         1. Initial Version
        '*********************************************************************************************

        Dim strSQL As String

        ' The ORDER BY keeps each package's rows together inside its shipment, which the PackageID
        ' group relies on. OverPackID DESC and AirCargo DESC put the higher value first at their
        ' level, and ChemicalID fixes the order of the remaining rows.
        ' An empty ReportFilter (its default) leaves out the WHERE and selects every row.
        strSQL = "SELECT PrintPaperWork.EmergencyNum, " &
                    "PrintPaperWork.CompanyAdd1, " &
                    "PrintPaperWork.CompanyUPSNum, " &
                    "PrintPaperWork.UPSGround, " &
                    "PrintPaperWork.UPS3Day, " &
                    "PrintPaperWork.UPS2Day, " &
                    "PrintPaperWork.UPSAir, " &
                    "PrintPaperWork.ShipmentID, " &
                    "PrintPaperWork.PackageID, " &
                    "PrintPaperWork.ShipEODNumber, " &
                    "PrintPaperWork.EODNumber, " &
                    "PrintPaperWork.ModeID, " &
                    "PrintPaperWork.UserField, " &
                    "PrintPaperWork.QtyAndUnits, " &
                    "PrintPaperWork.ChemicalID, " &
                    "PrintPaperWork.Address, " &
                    "PrintPaperWork.City, " &
                    "PrintPaperWork.State, " &
                    "PrintPaperWork.PostalCode, " &
                    "PrintPaperWork.Name, " &
                    "PrintPaperWork.ShipDate, " &
                    "PrintPaperWork.DeptCompanyID, " &
                    "PrintPaperWork.DeptEODNumber, " &
                    "PrintPaperWork.DeptUPSNum, " &
                    "PrintPaperWork.Labels, " &
                    "PrintPaperWork.DeptAdd1, " &
                    "PrintPaperWork.DeptAdd2, " &
                    "PrintPaperWork.CompanyAdd2, " &
                    "PrintPaperWork.DeptName, " &
                    "PrintPaperWork.CompanyName, " &
                    "PrintPaperWork.DeptCity, " &
                    "PrintPaperWork.DeptState, " &
                    "PrintPaperWork.DeptZip, " &
                    "PrintPaperWork.RegType, " &
                    "PrintPaperWork.DeptCountry, " &
                    "PrintPaperWork.CompanyCity, " &
                    "PrintPaperWork.CompanyState, " &
                    "PrintPaperWork.CompanyZip, " &
                    "PrintPaperWork.CompanyCountry, " &
                    "PrintPaperWork.ShipMarine, " &
                    "PrintPaperWork.OverPackID, " &
                    "PrintPaperWork.NumOverPacks, " &
                    "PrintPaperWork.ShipmentCount, " &
                    "PrintPaperWork.Qty, " &
                    "PrintPaperWork.PackageQTY, " &
                    "PrintPaperWork.BoxType, " &
                    "PrintPaperWork.Class As ClassDOT, " &
                    "PrintPaperWork.RadioPack, " &
                    "PrintPaperWork.ShipExc, " &
                    "PrintPaperWork.Exceptions, " &
                    "PrintPaperWork.ShipNonBulk, " &
                    "PrintPaperWork.NonBulk, " &
                    "PrintPaperWork.BulkShip, " &
                    "PrintPaperWork.AirCargo, " &
                    "PrintPaperWork.AddBasic, " &
                    "PrintPaperWork.Auth, " &
                    "PrintPaperWork.ExtendedDesc, " &
                    "PrintPaperWork.RADIOLABELTYPE, " &
                    "PrintPaperWork.OverPackType, " &
                    "PrintPaperWork.Qrequired, " &
                    "PrintPaperWork.Qvalue, " &
                    "PrintPaperWork.FLAGS, " &
                    "PrintPaperWork2.FedExShipperName, " &
                    "PrintPaperWork.Country, " &
                    "PrintPaperWork.ShippingName, " &
                    "PrintPaperWork.DOTName " &
                "FROM PrintPaperWork " &
                "INNER JOIN PrintPaperWork2 " &
                    "ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID " &
                If(ReportFilter = "", "", "WHERE " & ReportFilter & " ") &
                "ORDER BY PrintPaperWork.ShipmentID, " &
                    "PrintPaperWork.OverPackID DESC, " &
                    "PrintPaperWork.PackageID, " &
                    "PrintPaperwork.AirCargo DESC, " &
                    "PrintPaperWork.ChemicalID"

        ' OpenDataSet reports success as a Boolean. When it returns False none of the binding
        ' below runs, so the report keeps whatever DataSource, DataMember and m_lngRow it had
        ' before.
        If Sys.objCommonDB.OpenDataSet(strSQL, m_objDataSet, "UPSEndOfDayData") Then
            ' Only the dataset's own name changes here; the table inside keeps the name
            ' UPSEndOfDayData that was given to OpenDataSet.
            m_objDataSet.DataSetName = "UPSEndOfDay"
            Me.DataSource = m_objDataSet
            ' This string has to stay identical to the table name passed to OpenDataSet above;
            ' renaming one without the other points the report at a table the dataset does not
            ' hold.
            Me.DataMember = "UPSEndOfDayData"
            ' Starting at -1 lets the first FetchData increment land on 0, the index of the first
            ' row, and it resets the count each time the report starts with a successful load.
            m_lngRow = -1
        End If
    End Sub

    ''' <summary>
    ''' Each fetched record adds one, so m_lngRow is the zero-based position of the current record
    ''' in UPSEndOfDayData: after the third fetch it is 2. The handler never sets eArgs.EOF, so the
    ''' bound DataSource decides when the records end.
    ''' </summary>
    Private Sub UPSEndOfDay_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        '**********************************************************************************
        'Routine Name	            FetchData
        '
        'Return Values
        '   None    
        '
        'Parameters
        '   sender      Object      Control that caused the event 
        '   eArgs       EventArgs   Any argments passed to the event 
        '
        'Date        Revision#    Reason
        '*********************************************************************************************
        '12/22/2016  1.00         1. Initial Version
        '*********************************************************************************************

        m_lngRow += 1

    End Sub

End Class
