' Fills a FedEx hazmat form for one shipment and passes printing or preview to RunReport. Callers
' set Sys and ShipmentID before showing the form. Form_Load reads PrintPaperWork joined to
' PrintPaperWork2 for that shipment, fills the labels and builds a multi-line shipping
' description. Preview and Print both call RunReport filtered on ShipmentID, store the result in
' RanReport and close the form. Print first reads the company's UseCRViewer flag to choose one
' boolean argument.
Option Strict Off
Option Explicit On

Public Class frmFedExLaser

    'UPGRADE_NOTE: Control cmdPrint did not get CausesValidation = False. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="048B407A-7F4B-480D-B5C9-7FFF8C69EBE1"'
    'UPGRADE_NOTE: Control cmdHelp did not get CausesValidation = False. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="048B407A-7F4B-480D-B5C9-7FFF8C69EBE1"'
    'UPGRADE_NOTE: Control cmdPreview did not get CausesValidation = False. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="048B407A-7F4B-480D-B5C9-7FFF8C69EBE1"'

    Public Sys As CommonSystem.clsSystem
    'Vars for crystal
    Public ShipmentID As Long
    ''' <summary>
    ''' Reset to False on load and overwritten by each RunReport call, so callers can read it after
    ''' the form closes to learn whether a report ran.
    ''' </summary>
    Public RanReport As Boolean
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click

        Me.Close()

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHelp.Click

        HelpFile.ShowHelp(Me, ToolTip1, "1037", False, False)

    End Sub

    Private Sub cmdPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPreview.Click
        ' Preview always passes False as the twelfth argument, whatever the company's UseCRViewer
        ' setting is.
        RanReport = RunReport(Sys, "FedExLaserForm", "FedEx HazmatForm", "FedEx Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        Dim RecSet As CommonDBLayer.Arrayset = Nothing
        Dim SQL As String

        'What report layout should be used?
        SQL = "SELECT UseCRViewer FROM Company WHERE CompanyID = '" & Replace(CStr(Sys.objSecurity.CompanyID), "'", "''") & "'"
        ' If the query fails, the sub exits, no report runs and the form stays open.
        If Not Sys.objCommonDB.OpenArraySet(SQL, RecSet) Then
            Exit Sub
        End If
        ' With no company row, nothing runs and the form stays open.
        If RecSet.IsEmptySet Then
        Else
            ' A UseCRViewer value of 0 passes True as the twelfth argument. Any other value passes
            ' False, the same call that Preview makes.
            If RecSet.DefField("UseCRViewer").Value = 0 Then
                'The window is modal and will therefore force the user to close out of it before the print preview screen shows up.
                RanReport = RunReport(Sys, "FedExLaserForm", "FedEx HazmatForm", "FedEx Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", True, False, "", ShipmentID, 0, 0, 0, "", 1)
            Else
                RanReport = RunReport(Sys, "FedExLaserForm", "FedEx HazmatForm", "FedEx Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
            End If

            'Print without showing the form
            Me.Close()
        End If
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim FedExcall As CommonDBLayer.Arrayset = Nothing
        Dim UseNoPhone As CommonDBLayer.Arrayset = Nothing
        Dim strShipType As String
        Dim i As Integer
        Dim SQL As String
        Dim PackageID As Long
        Dim OverPackID As Long
        Dim BoxStop As Long
        Dim PackageCount As Long

        strShipType = ""
        'Move the label controls to the image control
        For i = Me.Controls.Count - 1 To 0 Step -1
            If (TypeOf Me.Controls.Item(i) Is Label) Then
                Image1.Controls.Add(Me.Controls.Item(i))
            End If
        Next i

        RanReport = False

        'Printpaperwork structure:
        'HazmatID, ShipmentID, EmployeeName, Rightjustify2, Rightjustify1, FedExNum, DeptFedExNum, Signature, QtyShipping + ' ' + UN#
        'EmergencyNumber, CustName, Weight, QtyShipping
        SQL = "SELECT P.EmergencyNum, P.CustName, P.CompanyFedExNum, P.DeptFedExNum, P.ShippingName, " & "P.Qty, P.Units, P.UPSBuild, P.EmployeeName, P.ModeNum, P.AddBasic, P.DeptCompanyID, " & "P.QtyAndUnits, P.PackageQTY, P.BOXTYPE, P.OverPackType, P.NumOverpacks, P.Weight, P.WeightType, " & "P.ShipmentCount, P.PackageID, P.OverpackID, P.ShipmentID, P.Labels, P2.FedExShipperName, P.ChemicalID  " & "FROM PrintPaperWork P INNER JOIN PrintPaperWork2 P2 ON P2.ChemicalID = P.ChemicalID " & "WHERE P.ShipmentID = " & ShipmentID & " order by P.OverpackID desc, P.PackageID"
        ' Rows are ordered by OverpackID descending, then by PackageID, so rows of one package or
        ' overpack sit next to each other and the change checks below can compare against the
        ' previous row.
        If Not Sys.objCommonDB.OpenArraySet(SQL, FedExcall) Then
            Exit Sub
        End If
        With FedExcall
            If .IsEmptySet() Then
            Else
                ' Cleared first, so the number stays blank when the NoPhone lookup fails, returns
                ' no row or holds a nonzero flag.
                lblEmergencyNum.Text = ""

                'Check the no phone flag on the company record
                SQL = "SELECT NoPhone FROM Company WHERE CompanyID = '" & Replace(CStr(Sys.objSecurity.CompanyID), "'", "''") & "'"
                If Sys.objCommonDB.OpenArraySet(SQL, UseNoPhone) Then
                    If Not UseNoPhone.IsEmptySet Then
                        If UseNoPhone.DefField("NoPhone").Value = 0 Then
                            'If the no phone flag is NOT set, then display the emergency number
                            lblEmergencyNum.Text = .DefField("EmergencyNum").Value
                        End If
                    End If
                End If

                lblCustName.Text = .DefField("CustName").Value
                ' A single & in label text is read as a mnemonic prefix, so it is doubled to show
                ' a literal ampersand.
                lblFedExShipperName.Text = Replace(.DefField("FedExShipperName").Value, "&", "&&")
                ' A non-blank DeptCompanyID selects the department's FedEx number over the
                ' company's.
                If Len(Trim(.DefField("DeptCompanyID").Value)) > 0 Then
                    lblUPSNum.Text = .DefField("DeptFedExNum").Value
                Else
                    lblUPSNum.Text = .DefField("CompanyFedExNum").Value
                End If

                lblEmployeeName.Text = .DefField("EmployeeName").Value
                lblDate.Text = Format(Now, "Short Date")
                ' Seeded from the first row, so that row never triggers the package-change or
                ' overpack-change header lines.
                PackageID = .DefField("PackageID").Value
                OverPackID = .DefField("OverPackID").Value
                strShipType = ""
                Do Until .EOF
                    'Check for hidden material
                    If Not HazShipperCommon.IsMaterialHidden(Sys, FedExcall.DefField("ShipmentID").Value, FedExcall.DefField("ChemicalID").Value) Then
                        ' A new PackageID in a multi-package shipment inserts an indented line
                        ' with this row's OverPackType before the row, with carriage returns
                        ' turned into spaces.
                        If PackageID <> .DefField("PackageID").Value And .DefField("ShipmentCount").Value > 1 Then
                            strShipType = strShipType & vbNewLine & "                 " & Replace(.DefField("OverPackType").Value, Chr(13), " ")
                        End If
                        'Added OverPackID in check for empty - tfs 2856
                        If OverPackID <> .DefField("OverPackID").Value Then
                            strShipType = strShipType & vbNewLine & "                 Overpack Used " & IIf(.DefField("NumOverPacks").Value > 1, " x " & .DefField("NumOverPacks").Value, "")
                        End If
                        ' Each visible row adds the shipping name, then AddBasic and Labels, each
                        ' after a comma when non-blank. A newline is prefixed only when
                        ' AbsolutePosition is above zero. For example, name "A", blank AddBasic
                        ' and Labels "3" give "A, 3".
                        strShipType = strShipType & IIf(.AbsolutePosition > 0, vbNewLine, "") & Trim(.DefField("ShippingName").Value) & IIf(Len(Trim(.DefField("AddBasic").Value)) > 0, ", " & .DefField("AddBasic").Value, "") & IIf(Len(Trim(.DefField("Labels").Value)) > 0, ", " & Trim(.DefField("Labels").Value), "")

                        ' A single-package shipment puts the package quantity and box type on the
                        ' same line.
                        If .DefField("ShipmentCount").Value = 1 Then
                            strShipType = strShipType & ", " & .DefField("PackageQty").Value & " " & .DefField("BOXTYPE").Value
                        End If

                        ' Qty 0 appends ", Empty" in place of " x " and QtyAndUnits, so the
                        ' example becomes "A, 3, Empty".
                        If .DefField("Qty").Value = 0 Then
                            strShipType = strShipType & ", Empty"
                        Else
                            strShipType = strShipType & " x " & .DefField("QtyAndUnits").Value
                        End If
                        ' The trackers change only for rows that are not hidden, so hidden
                        ' materials neither print nor mark a package or overpack change.
                        PackageID = .DefField("PackageID").Value
                        OverPackID = .DefField("OverPackID").Value
                        BoxStop = .AbsolutePosition
                        PackageCount = .DefField("ShipmentCount").Value
                    End If
                    ' Sits outside the hidden check, so hidden rows still advance the cursor.
                    .MoveNext()
                Loop

                'Change in box type from last box printed
                If PackageID = 1 Then
                ElseIf PackageCount > 1 Then
                    ' A closing package-type line follows the last row when the last tracked
                    ' PackageID is not 1 and the last visible ShipmentCount is above 1.
                    strShipType = strShipType & vbNewLine & "                 " & Replace(.DefField("OverPackType").Value, Chr(13), " ")
                End If

                'Add the overpack type for grand total box
                If OverPackID <> 0 Then
                    ' A last visible OverPackID other than 0 adds a final overpack line.
                    ' NumOverPacks above 1 appends " x " and the count, for example "Overpack Used
                    ' x 2".
                    strShipType = strShipType & vbNewLine & "                 Overpack Used " & IIf(.DefField("NumOverPacks").Value > 1, " x " & .DefField("NumOverPacks").Value, "")
                End If
            End If

            ' Assigned outside the empty-set check, so a shipment with no rows leaves the label
            ' set to an empty string.
            lblShippingName.Text = strShipType
        End With
    End Sub
End Class
