' Builds one shipment's hazardous-material shipping text for a multi-copy laser form. ReportStart
' must run first: it loads the shipment's paperwork rows into m_objDataSet and binds them as the
' report's data source. FetchData only advances a row counter. Section3_Format does not use that
' counter or the current record; it walks the whole loaded table itself, composes one description,
' and copies it, one account number and the print date into each repeated copy's text boxes. The
' caller must set Sys and ShipmentID before the report starts.
Imports CommonSystem.Utility

Public Class FedExLaserForm

    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' Concatenated into the query as a number, so it must be set before ReportStart runs.
    ''' </summary>
    Public ShipmentID As Long
    Private m_objDataSet As DataSet
    ''' <summary>
    ''' Set to -1 at start so the first fetch makes it 0.
    ''' </summary>
    Private m_lngRow As Long

    '===========================================================================
    '
    '===========================================================================
    Private Sub FedExLaserForm_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim strSQL As String

        ' Rows flagged NoShippingPapers are left out. Ordering by PackageID puts each package's
        ' rows next to each other within an overpack, which the format loop needs to spot package
        ' changes. Ordering by OverpackID descending puts the highest overpack in row 0.
        strSQL = "SELECT P.EmergencyNum, P.CustName, P.CompanyFedExNum, P.DeptFedExNum, P.ShippingName, P.Qty, P.Units, P.UPSBuild, P.EmployeeName, P.ModeNum, P.AddBasic, P.DeptCompanyID, P.QtyAndUnits, P.PackageQTY, P.BOXTYPE, P.OverPackType, P.NumOverpacks, P.Weight, P.WeightType, P.ShipmentCount, P.PackageID, P.OverpackID, P.ShipmentID, P.Labels, P2.FedExShipperName,  P.ShipMarine, P.FLAGS, P.ChemicalID" & _
                 " FROM PrintPaperWork P INNER JOIN PrintPaperWork2 P2 ON P2.ChemicalID = P.ChemicalID WHERE P.ShipmentID = " & ShipmentID & " AND P.NoShippingPapers = 0 order by P.OverpackID desc, P.PackageID"

        ' The report is bound only when the load succeeds.
        If (Sys.objCommonDB.OpenDataSet(strSQL, m_objDataSet, "FedExLaserFormData") = True) Then
            m_objDataSet.DataSetName = "FedExLaserForm"
            Me.DataSource = m_objDataSet
            Me.DataMember = "FedExLaserFormData"
            m_lngRow = -1
        End If
    End Sub

    '===========================================================================
    '
    '===========================================================================
    Private Sub FedExLaserForm_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        m_lngRow += 1
    End Sub

    Private Sub Section3_Format(sender As Object, e As EventArgs) Handles Section3.Format
        Dim objDataRow As DataRow
        Dim objDataTable As DataTable

        Dim lngPackageID As Long = 0
        Dim intCounter As Integer = 0
        Dim i As Integer
        Dim strShippingName As String = ""
        Dim objPrevRow As DataRow = Nothing

        txtPrintDate1.Text = Format(Now, "yyyy-MM-dd")
        txtPrintDate2.Text = txtPrintDate1.Text
        txtPrintDate3.Text = txtPrintDate1.Text

        objDataTable = m_objDataSet.Tables(0)
        For i = 0 To objDataTable.Rows.Count - 1
            objDataRow = objDataTable.Rows(i)

            ' Hidden materials are skipped entirely and do not count toward package grouping.
            If (IsMaterialHidden(Sys, objDataRow.Item("ShipmentID"), objDataRow.Item("ChemicalID")) = False) Then
                ' A changed PackageID closes the previous package. E.g. PackageIDs 5,5,7: at 7 the
                ' counter is 2, so package 5's OverPackType (carriage returns turned into spaces)
                ' is appended, and the counter restarts.
                If (lngPackageID <> 0) And (lngPackageID <> objDataRow.Item("PackageID")) Then
                    If (intCounter > 1) Then strShippingName = strShippingName & "       " & Replace(objPrevRow.Item("OverPackType"), vbCr, " ") & vbCrLf
                    intCounter = 0
                End If

                intCounter = intCounter + 1
                lngPackageID = objDataRow.Item("PackageID")
                objPrevRow = objDataRow
                strShippingName = strShippingName & objDataRow.Item("ShippingName")
                If (Len(Trim(CC(objDataRow.Item("AddBasic")))) > 0) Then strShippingName = strShippingName & ", " & Trim(objDataRow.Item("AddBasic"))
                If (Len(Trim(CC(objDataRow.Item("Labels")))) > 0) Then strShippingName = strShippingName & ", " & Trim(objDataRow.Item("Labels"))

                ' Packaging appears only when ShipmentCount is 1. The quantity is truncated, e.g.
                ' 2.7 gives "2 Drum".
                If (objDataRow.Item("ShipmentCount") = 1) Then strShippingName = strShippingName & ", " & vbCrLf & Math.Truncate(objDataRow.Item("PackageQty")) & " " & objDataRow.Item("BoxType")
                ' A zero or missing Qty prints "Empty" instead of the quantity.
                If (NC(objDataRow.Item("Qty")) > 0) Then
                    strShippingName = strShippingName & " x " & objDataRow.Item("QtyAndUnits")
                Else
                    strShippingName = strShippingName & " Empty"
                End If
                If (NC(objDataRow.Item("ShipMarine")) <> 0.0) Then strShippingName = strShippingName & ",  MARINE POLLUTANT"

                strShippingName = strShippingName & vbCrLf

                ' Account number and barcode come only from row 0, and only when that row is not
                ' hidden.
                If (i = 0) Then
                    txtFedExNum1.Text = CC(objDataRow.Item("CompanyFedExNum"))
                    ' A non-blank DeptCompanyID makes the department number replace the company
                    ' number.
                    If (Len(Trim(CC(objDataRow.Item("DeptCompanyID")))) > 0) Then txtFedExNum1.Text = CC(objDataRow.Item("DeptFedExNum"))
                    txtFedExNum2.Text = txtFedExNum1.Text
                    txtFedExNum3.Text = txtFedExNum1.Text
                    txtFedExNum4.Text = txtFedExNum1.Text
                    txtFedExNum5.Text = txtFedExNum1.Text
                    txtFedExNum6.Text = txtFedExNum1.Text
                    txtFedExNum7.Text = txtFedExNum1.Text
                    txtFedExNum8.Text = txtFedExNum1.Text
                    ' The barcode shows only for that exact FLAGS value; its text is the customer
                    ' name between asterisks.
                    txtHZonesBarCode.Visible = (CC(objDataRow.Item("FLAGS")) = "RALTATIA")
                    txtHZonesBarCode.Text = "*" & CC(objDataRow.Item("CustName")) & "*"
                End If
            End If
        Next i

        ' Closes the last package with intCounter, ShipmentCount and OverPackType of its last
        ' shown row.
        If (objDataTable.Rows.Count >= 1) Then
            objDataRow = objDataTable.Rows(0)
            If (intCounter > 1) AndAlso (objPrevRow.Item("ShipmentCount") > 1) Then strShippingName = strShippingName & "       " & Replace(objPrevRow.Item("OverPackType"), vbCr, " ") & vbCrLf

            ' Row 0 holds the highest OverpackID because of the query order. NumOverPacks of 3
            ' adds " x 3"; a single overpack adds no count.
            If (objDataRow.Item("OverPackID") > 1) Then
                strShippingName = strShippingName & "       Overpack Used"
                If (NC(objDataRow.Item("NumOverPacks")) > 1) Then strShippingName = strShippingName & " x " & objDataRow.Item("NumOverPacks")
            End If
        End If

        ' The same description fills all eight copies.
        txtShippingName1.Text = strShippingName
        txtShippingName2.Text = txtShippingName1.Text
        txtShippingName3.Text = txtShippingName1.Text
        txtShippingName4.Text = txtShippingName1.Text
        txtShippingName5.Text = txtShippingName1.Text
        txtShippingName6.Text = txtShippingName1.Text
        txtShippingName7.Text = txtShippingName1.Text
        txtShippingName8.Text = txtShippingName1.Text
    End Sub

End Class
