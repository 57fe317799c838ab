' Shows the UPS hazardous-materials paperwork layout for one shipment and lets the user preview or
' print it as a report. The caller sets Sys and ShipmentID before the form loads. Form_Load reads
' the shipment's PrintPaperWork rows (joined to PrintPaperWork2 on ChemicalID) and fills the
' labels: emergency contact, customer, UPS account number, employee, date, an address block and
' one shipping-description line per row. cmdPreview and cmdPrint both call RunReport with the same
' report name and ShipmentID filter, store its result in RanReport and close the form. cmdPrint
' first checks the company's UseCRViewer flag to choose one boolean argument.
Imports CommonDBLayer

Public Class frmUPSCrossLaser
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared system object supplying the database (objCommonDB) and the logged-in security context
    ''' (objSecurity). It must be set before the form loads, because Form_Load and cmdPrint
    ''' dereference it without a check.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' Shipment whose paperwork is shown. It goes into the Form_Load query and into the RunReport
    ''' filter "PRINTPAPERWORK.SHIPMENTID = n".
    ''' </summary>
    Public ShipmentID As Long
    ''' <summary>
    ''' Set to False on load and later to RunReport's return value. The caller can read it after the
    ''' form closes to see whether a report was run.
    ''' </summary>
    Public RanReport As Boolean

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        HelpFile.ShowHelp(Me, Me.ToolTip1, "", False, False)
    End Sub

    Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click
        'We always preview/align
        RanReport = RunReport(Sys, "UPSCrossLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)

        ' The form closes whatever RunReport returned; the outcome is kept only in RanReport.
        Close()
    End Sub

    ''' <summary>
    ''' If the company lookup fails or returns no row, the handler exits without running the report
    ''' or closing the form, and RanReport keeps its previous value.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim objSet As Arrayset = Nothing
        ' Single quotes in CompanyID are doubled so the value stays inside the SQL string literal.
        Dim strSQL As String = "SELECT UseCRViewer FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, objSet) = False Then Exit Sub
        If objSet.IsEmptySet Then Exit Sub

        ' The two calls differ only in the twelfth argument. It is True when UseCRViewer is 0, and
        ' False otherwise, which matches the Preview call.
        If objSet.DefField("UseCRViewer").Value(objSet.AbsolutePosition) = 0 Then
            RanReport = RunReport(Sys, "UPSCrossLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", True, False, "", ShipmentID, 0, 0, 0, "", 1)
        Else
            RanReport = RunReport(Sys, "UPSCrossLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        End If

        Me.Close()

    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim objSet As Arrayset = Nothing
        Dim objSetPackage As Arrayset = Nothing
        Dim lngPackagesPrinted As Long
        Dim lngNumPackages As Long
        Dim lngPackageID As Long
        Dim lngOverpackID As Long
        Dim strSQL As String
        Dim strUPSNum As String
        Dim srtCanadaAddress As String
        Dim intVar As Integer

        ' Walks the collection backwards because adding a label to Image1.Controls removes it from
        ' this form's Controls and shifts the later indexes. A forward loop would skip the control
        ' after each moved label.
        For intVar = Controls.Count - 1 To 0 Step -1
            If TypeOf Me.Controls.Item(intVar) Is System.Windows.Forms.Label Then Image1.Controls.Add(Controls(intVar))
        Next intVar

        ' Reset so that RanReport stays False if the form is closed with cmdExit or left open by a
        ' failed print lookup.
        RanReport = False

        'Retrieve shipment information
        strSQL = "SELECT PrintPaperWork.DeptCompanyID, " &
            "PrintPaperWork.[DeptUPS#] As DeptUPSNum, " &
            "PrintPaperWork.[UPS#] AS UPSNum, " &
            "PrintPaperWork.EmergencyNum, " &
            "PrintPaperWork.CustName, " &
            "PrintPaperWork.ModeID, " &
            "PrintPaperWork.ModeNum, " &
            "PrintPaperWork.ShippingName, " &
            "PrintPaperWork.ShipmentID, " &
            "PrintPaperWork.ChemicalID, " &
            "PrintPaperWork.ShipMarine, " &
            "PrintPaperWork.AddBasic, " &
            "PrintPaperWork.Qty, " &
            "PrintPaperWork.QtyAndUnits, " &
            "PrintPaperWork.Flags, " &
            "PrintPaperWork.EmployeeName, " &
            "PrintPaperWork.HZonesAndClasses, " &
            "PrintPaperWork.PackageQty, " &
            "PrintPaperWork.BoxType, " &
            "PrintPaperWork.ShipmentCount, " &
            "PrintPaperWork.OverPackID, " &
            "PrintPaperWork.NumOverPacks, " &
            "PrintPaperWork.OverPackType, " &
            "PrintPaperWork.PackageID, " &
            "PrintPaperWork2.FedExShipperName, " &
            "PrintPaperWork.Country, " &
            "PrintPaperWork.Name, " &
            "PrintPaperWork.Address, " &
            "PrintPaperWork.Address2, " &
            "PrintPaperWork.CityStateZip, " &
            "PrintPaperWork.DeptName, " &
            "PrintPaperWork.DeptAdd1, " &
            "PrintPaperWork.DeptAdd2, " &
            "PrintPaperWork.DeptCity, " &
            "PrintPaperWork.DeptState, " &
            "PrintPaperWork.DeptZip, " &
            "PrintPaperWork.CompanyName, " &
            "PrintPaperWork.CompanyAdd1, " &
            "PrintPaperWork.CompanyAdd2, " &
            "PrintPaperWork.CompanyCity, " &
            "PrintPaperWork.CompanyState, " &
            "PrintPaperWork.CompanyZip " &
            "FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON " &
            "PrintPaperWork2.ChemicalID = " &
            "PrintPaperWork.ChemicalID WHERE " &
            "PrintPaperWork.ShipmentID = " & ShipmentID &
            " ORDER BY PrintPaperWork.OverpackID, PrintPaperWork.PackageID"

        ' If the query fails or finds no rows, every label except lblShippingName keeps its
        ' designer text, and lblShippingName is set to an empty string. The ORDER BY on OverpackID
        ' then PackageID groups the rows so that the change checks in the loop below see each
        ' group once.
        If Sys.objCommonDB.OpenArraySet(strSQL, objSet) = True Then
            With objSet
                If .IsEmptySet = False Then


                    ' Cleared first so that no emergency number shows when the company row is
                    ' missing or NoPhone is nonzero.
                    lblEmergencyNum.Text = ""

                    'Get Phone Flag from Company Table
                    strSQL = "SELECT NoPhone FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
                    If Sys.objCommonDB.OpenArraySet(strSQL, objSetPackage) = True Then
                        If objSetPackage.IsEmptySet = False Then

                            'Use NoPhone Flag
                            If objSetPackage.DefField("NoPhone").Value(objSetPackage.AbsolutePosition) = 0 Then

                                ' Joins the emergency number with the first row's
                                ' FedExShipperName, separated by ", ".
                                lblEmergencyNum.Text = .DefField("EmergencyNum").Value(.AbsolutePosition) & ", " & objSet.DefField("FedExShipperName").Value(objSet.AbsolutePosition)
                            End If
                        End If
                    End If

                    'Fill in Customer Name
                    lblCustName.Text = .DefField("CustName").Value(.AbsolutePosition)


                    'VALVIDOR is permitted to use the UPSNumValvidor in the Company Table for their UPS Number
                    If Sys.objSecurity.Flags = "VALVIDOR" Then
                        ' UPSNumValvidor replaces both account numbers in the loaded rows, so
                        ' whichever branch below runs shows it.
                        objSetPackage = Nothing
                        ' The lookup is keyed on the ShipmentID of the first loaded row, and only
                        ' that row's account numbers are overwritten.
                        strSQL = "SELECT Shipments.UPSNumValvidor FROM (Shipments INNER JOIN Company ON Shipments.COMPANYID=Company.CompanyID) LEFT JOIN Departments ON Shipments.COMPANYID=Departments.COMPANYID AND Shipments.DEPARTMENT=Departments.DEPARTMENT WHERE Shipments.ShipmentID = " & NC(objSet.DefField("ShipmentID").Value(objSet.AbsolutePosition))
                        If Sys.objCommonDB.OpenArraySet(strSQL, objSetPackage) = True Then
                            If objSetPackage.IsEmptySet = False Then
                                'Update the PrintPaperWork.UPS# with the information from the UPSNumValvidor field.
                                objSet.DefField("UPSNum").Value(objSet.AbsolutePosition) = objSetPackage.DefField("UPSNumValvidor").Value(objSetPackage.AbsolutePosition)
                                objSet.DefField("DeptUPSNum").Value(objSet.AbsolutePosition) = objSetPackage.DefField("UPSNumValvidor").Value(objSetPackage.AbsolutePosition)
                            End If
                        End If
                    End If


                    'Fill in UPS Number
                    If Len(Trim(.DefField("DeptCompanyID").Value(.AbsolutePosition))) > 0 Then
                        ' A DeptCompanyID that is non-blank after trimming selects the
                        ' department's account number; a blank or all-space value falls back to
                        ' the company's.
                        lblUPSNum.Text = .DefField("DeptUPSNum").Value(.AbsolutePosition)
                    Else
                        lblUPSNum.Text = .DefField("UPSNum").Value(.AbsolutePosition)
                    End If

                    'Fill in Employee Name
                    lblEmployeeName.Text = .DefField("EmployeeName").Value(.AbsolutePosition)

                    'Fill in Date (Uses Current Date, Period)
                    lblDate.Text = Format(Now, "Short Date")

                    srtCanadaAddress = ""

                    'Retrieve data
                    lngPackageID = .DefField("PackageID").Value(.AbsolutePosition)
                    lngOverpackID = .DefField("OverPackID").Value(.AbsolutePosition)

                    ' Canadian shipments show the consignee address. Others show the department
                    ' address when DeptCompanyID is set, or else the company address. Lines are
                    ' joined with CR LF, and a blank second address line is left out. For example,
                    ' Name "A", Address "1 St", blank Address2 and CityStateZip "X" give "A", "1
                    ' St", "X" on three lines.
                    If UCase(.DefField("Country").Value(.AbsolutePosition)) = "CANADA" Then
                        srtCanadaAddress = .DefField("Name").Value(.AbsolutePosition) & Chr(13) & Chr(10) & .DefField("Address").Value(.AbsolutePosition) & IIf(Len(Trim(.DefField("Address2").Value(.AbsolutePosition))) > 0, Chr(13) & Chr(10) & .DefField("Address2").Value(.AbsolutePosition), "") & Chr(13) & Chr(10) & .DefField("CityStateZip").Value(.AbsolutePosition)
                    Else
                        If Len(Trim(.DefField("DeptCompanyID").Value(.AbsolutePosition))) > 0 Then
                            srtCanadaAddress = .DefField("DeptName").Value(.AbsolutePosition) & Chr(13) &
                                Chr(10) & .DefField("DeptAdd1").Value(.AbsolutePosition) &
                                IIf(Len(Trim(.DefField("DeptAdd2").Value(.AbsolutePosition))) > 0,
                                Chr(13) & Chr(10) & .DefField("DeptAdd2").Value(.AbsolutePosition), "") &
                                Chr(13) & Chr(10) & .DefField("DeptCity").Value(.AbsolutePosition) &
                                ", " & .DefField("DeptState").Value(.AbsolutePosition) & " " &
                                .DefField("DeptZip").Value(.AbsolutePosition)
                        Else
                            srtCanadaAddress = .DefField("CompanyName").Value(.AbsolutePosition) & Chr(13) &
                                Chr(10) & .DefField("CompanyAdd1").Value(.AbsolutePosition) &
                                IIf(Len(Trim(.DefField("CompanyAdd2").Value(.AbsolutePosition))) > 0,
                                Chr(13) & Chr(10) & .DefField("CompanyAdd2").Value(.AbsolutePosition), "") &
                                Chr(13) & Chr(10) & .DefField("CompanyCity").Value(.AbsolutePosition) &
                                ", " & .DefField("CompanyState").Value(.AbsolutePosition) & " " &
                                .DefField("CompanyZip").Value(.AbsolutePosition)
                        End If
                    End If
                    lblCAAddress.Text = srtCanadaAddress

                    'Fill in Shipping Name
                    strUPSNum = ""
                    ' Builds one description line per row, with extra indented lines where the
                    ' package or overpack changes between consecutive rows.
                    While .EOF = False
                        ' When PackageID differs from the previous row and the shipment has more
                        ' than one package, the current row's OverPackType is added on its own
                        ' line. Embedded carriage returns become spaces, and the line is indented
                        ' by 17 spaces.
                        If (lngPackageID <> .DefField("PackageID").Value(.AbsolutePosition)) And (.DefField("ShipmentCount").Value(.AbsolutePosition) > 1) Then
                            strUPSNum = strUPSNum & vbCrLf & Space(17) &
                                Replace(.DefField("OverPackType").Value(.AbsolutePosition), Chr(13), " ")
                        End If

                        If (lngOverpackID <> .DefField("OverPackID").Value(.AbsolutePosition)) Then
                            ' NumOverPacks of 3 gives "Overpack Used  x 3"; a value of 1 or less
                            ' adds no count.
                            strUPSNum = strUPSNum & vbCrLf & "                 Overpack Used " &
                                IIf(.DefField("NumOverPacks").Value(.AbsolutePosition) > 1,
                                " x " & .DefField("NumOverPacks").Value(.AbsolutePosition), "")
                        End If

                        ' Every row after the first starts on a new line. AddBasic is added only
                        ' when it is non-blank, and the text ends with ", " so the quantity
                        ' follows.
                        strUPSNum = strUPSNum & IIf(.AbsolutePosition > 0, vbCrLf, "") &
                            .DefField("ShippingName").Value(.AbsolutePosition) &
                            IIf(Len(Trim(.DefField("AddBasic").Value(.AbsolutePosition))) > 0, ", " &
                            .DefField("AddBasic").Value(.AbsolutePosition), "") & ", "
                        ' For a single-package shipment the quantity is prefixed with the package
                        ' count and box type, for example "2 Drum x 5 L". A Qty of 0 shows "Empty"
                        ' instead of QtyAndUnits.
                        If .DefField("ShipmentCount").Value(.AbsolutePosition) = 1 Then
                            strUPSNum = strUPSNum & .DefField("PackageQty").Value(.AbsolutePosition) & " " & .DefField("BOXTYPE").Value(.AbsolutePosition) & " x " & IIf(.DefField("Qty").Value(.AbsolutePosition) = 0, "Empty", .DefField("QtyAndUnits").Value(.AbsolutePosition))
                        Else
                            strUPSNum = strUPSNum & IIf(.DefField("Qty").Value(.AbsolutePosition) = 0, "Empty", .DefField("QtyAndUnits").Value(.AbsolutePosition))
                        End If

                        ' Remembers this row's values; the checks in the next pass and the
                        ' trailing lines after the loop compare against the last row read.
                        lngPackageID = .DefField("PackageID").Value(.AbsolutePosition)
                        lngOverpackID = .DefField("OverPackID").Value(.AbsolutePosition)
                        lngPackagesPrinted = .AbsolutePosition
                        lngNumPackages = .DefField("ShipmentCount").Value(.AbsolutePosition)
                        .MoveNext()
                    End While

                    ' After the loop, one more OverPackType line is added when the last row's
                    ' PackageID is not 1 and its ShipmentCount is above 1. The field is read at
                    ' the cursor position left by the loop.
                    If lngPackageID <> 1 And lngNumPackages > 1 Then
                        strUPSNum = strUPSNum & vbCrLf & Space(17) & Replace(.DefField("OverPackType").Value(.AbsolutePosition), Chr(13), " ")
                    End If

                    ' A nonzero OverPackID on the last row adds a closing "Overpack Used" line,
                    ' with the same " x n" rule as inside the loop.
                    If lngOverpackID <> 0 Then
                        strUPSNum = strUPSNum & vbCrLf & "                 Overpack Used " & IIf(.DefField("NumOverPacks").Value(.AbsolutePosition) > 1, " x " & .DefField("NumOverPacks").Value(.AbsolutePosition), "")
                    End If
                End If
            End With
        End If

        ' This assignment also runs when the query failed or returned no rows; in that case the
        ' label is left empty.
        lblShippingName.Text = strUPSNum
        objSet = Nothing 'Destroy Object
    End Sub
End Class
