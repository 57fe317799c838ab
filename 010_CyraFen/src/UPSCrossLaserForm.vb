' Prints one shipment's UPS paperwork as six identical blocks, each with the UPS number, an
' address, the emergency text and a shipping description list. ReportStart loads that shipment's
' PrintPaperWork rows, joined to PrintPaperWork2 by ChemicalID, and binds them as the report's
' data. Section3_Format then reads the whole loaded table at once, builds every block's text and
' copies it into the six sets of text boxes. Sys and ShipmentID must be set before the report
' runs, because ReportStart needs both.
Imports CommonSystem

Public Class UPSCrossLaserForm
    ''' <summary>
    ''' Supplies the database connection in ReportStart and the hidden-material check in
    ''' Section3_Format, so it must be assigned before the report runs.
    ''' </summary>
    Public Sys As clsSystem
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Inserted into the SQL text as a number, so it selects exactly one shipment's rows.
    ''' </summary>
    Public ShipmentID As Long


    ''' <summary>
    ''' Filled by ReportStart; Section3_Format reads its first table directly instead of the current
    ''' record.
    ''' </summary>
    Private m_objDataSet As DataSet
    Private m_lngRow As Long

    Private Sub UPSLaserForm_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim strSQL As String

        ' UPSLaserFormSQL
        strSQL = "SELECT PrintPaperWork.DeptCompanyID, PrintPaperWork.[DeptUPS#] As DeptUPSNum, PrintPaperWork.[UPS#] AS UPSNum, PrintPaperWork.EmergencyNum, " &
                 "PrintPaperWork.CustName, PrintPaperWork.ModeID, PrintPaperWork.ModeNum, PrintPaperWork.ShippingName, PrintPaperWork.ShipmentID, PrintPaperWork.ChemicalID, " &
                 "PrintPaperWork.ShipMarine, PrintPaperWork.AddBasic, PrintPaperWork.Qty, PrintPaperWork.QtyAndUnits, PrintPaperWork.Flags, PrintPaperWork.EmployeeName, " &
                 "PrintPaperWork.HZonesAndClasses, PrintPaperWork.PackageQty, PrintPaperWork.BoxType, PrintPaperWork.ShipmentCount, PrintPaperWork.OverPackID, " &
                 "PrintPaperWork.NumOverPacks, PrintPaperWork.OverPackType, PrintPaperWork.PackageID, PrintPaperWork2.FedExShipperName, PrintPaperWork.Country, " &
                 "PrintPaperWork.Name, PrintPaperWork.Address, PrintPaperWork.Address2, PrintPaperWork.CityStateZip, " &
                 "PrintPaperWork.DeptName, PrintPaperWork.DeptAdd1, PrintPaperWork.DeptAdd2, PrintPaperWork.DeptCity, " &
                 "PrintPaperWork.DeptState, PrintPaperWork.DeptZip, " &
                 "PrintPaperWork.CompanyName, PrintPaperWork.CompanyAdd1, " &
                 "PrintPaperWork.CompanyAdd2, PrintPaperWork.CompanyCity, PrintPaperWork.CompanyState, PrintPaperWork.CompanyZip " &
                 "FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID " &
                 "WHERE PrintPaperWork.ShipmentID = " & CStr(ShipmentID) & " ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.PackageID"
        ' The data source and member are bound only when OpenDataSet reports success.
        If Sys.objCommonDB.OpenDataSet(strSQL, m_objDataSet, "UPSLaserFormData") Then
            m_objDataSet.DataSetName = "UPSLaserForm"
            Me.DataSource = m_objDataSet
            Me.DataMember = "UPSLaserFormData"
            ' Starting at -1 makes the first FetchData advance the counter to 0, the first row's
            ' index.
            m_lngRow = -1
        End If
    End Sub

    ''' <summary>
    ''' Only counts fetched records; EOF is left alone, so the bound DataSource decides when the
    ''' records end.
    ''' </summary>
    Private Sub UPSLaserForm_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        m_lngRow += 1
    End Sub

    ''' <summary>
    ''' Builds all content from every row in one pass; the ORDER BY keeps each package's rows
    ''' together, which the package-change test below relies on.
    ''' </summary>
    Private Sub Section3_Format(sender As Object, e As EventArgs) Handles Section3.Format
        Dim dtmNow As Date
        Dim strChemFormat As String
        Dim lngPrevPackageID As Long
        Dim strPrevOverPackType As String

        Dim dtbData As DataTable
        Dim drwData As DataRow
        Dim i As Integer
        Dim intSCount As Integer

        dtmNow = Now()
        strChemFormat = ""
        lngPrevPackageID = 0
        intSCount = 0

        txtPrintDate1.Text = Format$(dtmNow, "Short Date")
        txtPrintDate2.Text = CC(txtPrintDate1.Text)

        ' Detail lines
        dtbData = m_objDataSet.Tables(0)
        For i = 0 To dtbData.Rows.Count - 1
            drwData = dtbData.Rows(i)

            ' Hidden materials are skipped completely; they add no text and do not change the
            ' package tracking.
            If Not (IsMaterialHidden(Sys, CLng(NC(drwData.Item("ShipmentID"))), CLng(NC(drwData.Item("ChemicalID"))))) Then
                ' When a new package starts, the previous package's overpack type is written on an
                ' indented line, but only if it had more than one visible row. For example, two
                ' rows for package 5 followed by package 7: the first row of 7 sees a count of 2
                ' and adds package 5's line first. Carriage returns in the type become spaces.
                If lngPrevPackageID <> 0 And lngPrevPackageID <> NC(drwData.Item("PackageID")) Then
                    If intSCount > 1 Then strChemFormat = strChemFormat & "       " & Replace(strPrevOverPackType, vbCr, " ") & vbCrLf
                    intSCount = 0
                End If

                intSCount += 1
                lngPrevPackageID = CLng(NC(drwData.Item("PackageID")))
                strPrevOverPackType = CC(drwData.Item("OverPackType"))

                ' ShippingName <Shipment Count>, PackageQty BoxType, Qty QtyAndUnits, <Shipping Name> AddBasic, ShipMarine
                strChemFormat = strChemFormat & CC(drwData.Item("ShippingName"))
                strChemFormat = strChemFormat & ","
                ' Only single-count rows get the package quantity and box type on a new line;
                ' Truncate turns 2.0 into "2".
                If NC(drwData.Item("ShipmentCount")) = 1 Then
                    strChemFormat = strChemFormat & " " & vbCrLf & Math.Truncate(NC(drwData.Item("PackageQty"))) & " " & CC(drwData.Item("BoxType"))
                End If
                ' A zero or negative Qty prints " Empty" instead of the quantity text.
                If NC(drwData.Item("Qty")) > 0 Then
                    strChemFormat = strChemFormat & " x " & CC(drwData.Item("QtyAndUnits"))
                Else
                    strChemFormat = strChemFormat & " Empty"
                End If
                If NC(drwData.Item("ShipMarine")) Then strChemFormat = strChemFormat & ",  MARINE POLLUTANT"
                If Len(Trim(CC(drwData.Item("AddBasic")))) > 0 Then strChemFormat = strChemFormat & ", " & CC(drwData.Item("AddBasic"))
                strChemFormat = strChemFormat & vbCrLf

                ' Header fields come only from row 0, and only when that row is visible, since
                ' this sits inside the hidden check.
                If i = 0 Then
                    txtUPSNum1.Text = CC(drwData.Item("UPSNum"))
                    ' A non-blank DeptCompanyID swaps in the department's UPS number.
                    If Len(Trim(CC(drwData.Item("DeptCompanyID")))) > 0 Then txtUPSNum1.Text = CC(drwData.Item("DeptUPSNum"))
                    txtUPSNum2.Text = CC(txtUPSNum1.Text)
                    txtUPSNum3.Text = CC(txtUPSNum1.Text)
                    txtUPSNum4.Text = CC(txtUPSNum1.Text)
                    txtUPSNum5.Text = CC(txtUPSNum1.Text)
                    txtUPSNum6.Text = CC(txtUPSNum1.Text)

                    ' Address order is: Canadian recipient first, then department, then company. A
                    ' second address line is included only when it is not blank.
                    If UCase(CC(drwData.Item("Country"))) = "CANADA" Then
                        txtCAAddress1.Text = CC(drwData.Item("Name")) & vbCrLf & CC(drwData.Item("Address")) & IIf(Len(Trim(CC(drwData.Item("Address2")))) > 0, vbCrLf & CC(drwData.Item("Address2")), "") & vbCrLf & CC(drwData.Item("CityStateZip"))
                    ElseIf Len(Trim(CC(drwData.Item("DeptCompanyID")))) > 0 Then
                        txtCAAddress1.Text = CC(drwData.Item("DeptName")) & vbCrLf & CC(drwData.Item("DeptAdd1")) & IIf(Len(Trim(CC(drwData.Item("DeptAdd2")))) > 0, vbCrLf & CC(drwData.Item("DeptAdd2")), "") & vbCrLf & CC(drwData.Item("DeptCity")) & ", " & CC(drwData.Item("DeptState")) & " " & CC(drwData.Item("DeptZip"))
                    Else
                        txtCAAddress1.Text = CC(drwData.Item("CompanyName")) & vbCrLf & CC(drwData.Item("CompanyAdd1")) & IIf(Len(Trim(CC(drwData.Item("CompanyAdd2")))) > 0, vbCrLf & CC(drwData.Item("CompanyAdd2")), "") & vbCrLf & CC(drwData.Item("CompanyCity")) & ", " & CC(drwData.Item("CompanyState")) & " " & CC(drwData.Item("CompanyZip"))
                    End If
                    txtCAAddress2.Text = CC(txtCAAddress1.Text)
                    txtCAAddress3.Text = CC(txtCAAddress1.Text)
                    txtCAAddress4.Text = CC(txtCAAddress1.Text)
                    txtCAAddress5.Text = CC(txtCAAddress1.Text)
                    txtCAAddress6.Text = CC(txtCAAddress1.Text)
                End If
            End If
        Next i

        ' Uses row 0 whether or not it is hidden, and appends the shipper name after the text the
        ' emergency boxes already hold.
        If dtbData.Rows.Count >= 1 Then
            drwData = dtbData.Rows(0)
            txtEmergencyNum1.Text = CC(txtEmergencyNum1.Text) & ", " & drwData.Item("FedExShipperName")
            txtEmergencyNum2.Text = CC(txtEmergencyNum2.Text) & ", " & drwData.Item("FedExShipperName")
            txtEmergencyNum3.Text = CC(txtEmergencyNum3.Text) & ", " & drwData.Item("FedExShipperName")
            txtEmergencyNum4.Text = CC(txtEmergencyNum4.Text) & ", " & drwData.Item("FedExShipperName")
            txtEmergencyNum5.Text = CC(txtEmergencyNum5.Text) & ", " & drwData.Item("FedExShipperName")
            txtEmergencyNum6.Text = CC(txtEmergencyNum6.Text) & ", " & drwData.Item("FedExShipperName")
            ' The loop writes a package's overpack line only when the next package begins, so the
            ' closing line is added here from row 0's ShipmentCount and OverPackType.
            If NC(drwData.Item("ShipmentCount")) > 1 Then strChemFormat = strChemFormat & "       " & Replace(CC(drwData.Item("OverPackType")), vbCr, " ") & vbCrLf    ' Overpacks at end
            ' An OverPackID above 1 adds "Overpack Used"; the count is shown only when it is above
            ' 1, e.g. 3 gives " x 3".
            If NC(drwData.Item("OverPackID")) > 1 Then
                strChemFormat = strChemFormat & "       Overpack Used"
                If NC(drwData.Item("NumOverPacks")) > 1 Then strChemFormat = strChemFormat & " x " & CC(drwData.Item("NumOverPacks"))
            End If
        End If

        ' The finished description is shown unchanged in all six copies.
        txtShippingName1.Text = strChemFormat
        txtShippingName2.Text = CC(txtShippingName1.Text)
        txtShippingName3.Text = CC(txtShippingName1.Text)
        txtShippingName4.Text = CC(txtShippingName1.Text)
        txtShippingName5.Text = CC(txtShippingName1.Text)
        txtShippingName6.Text = CC(txtShippingName1.Text)
    End Sub

End Class
