' Lets the user make a chosen number of copies of one shipment and print a chosen paperwork form
' for each copy. The caller sets the public Sys and ShipmentID before the form loads, because
' Form_Load reads both. Form_Load fills cboForm with form names and, in step, m_arrReportType with
' the report keys for those names. cmdOK_Click then copies, checks, saves and prints each new
' shipment, and can mark all of them for the manifest in one update.
Option Strict Off
Option Explicit On
Partial Public Class frmShipReplicate
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used for all database, report and shipment calls in this form.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' The shipment that gets copied; it also decides which forms Form_Load offers.
    ''' </summary>
    Public ShipmentID As Long
    ''' <summary>
    ''' Runs parallel to cboForm.Items: entry i holds the report key for combo item i. Each add to
    ''' the combo is followed by a ReDim Preserve to Items.Count - 1 and a write at that index, so
    ''' the two stay the same length.
    ''' </summary>
    Dim m_arrReportType() As String
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim intCtr As Integer
        Dim lngNewShipmentID As Long
        Dim strError As String = ""
        Dim strShipmentIDList As String = ""

        ' Buttons are disabled and DoEvents runs so the UI repaints before the long loop, and a
        ' second click cannot start another run.
        cmdOK.Enabled = False
        cmdCancel.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        ' If Form_Load left the combo empty, SelectedIndex stays -1, so this fails and the
        ' select-a-form message is shown.
        If txtNum.Value > 0 AndAlso cboForm.SelectedIndex >= 0 Then
            Dim str212Form As String
            Dim s212Form As String
            Dim objThisShip As clsShipment

            ' The original is loaded only to read its CustomerID, which is passed to each
            ' CopyShipment call.
            objThisShip = New clsShipment

            objThisShip.Sys = Sys
            objThisShip.ShipmentID = ShipmentID
            objThisShip.LoadShipment()

            ' The same index reads the report key from the array and the display name from the
            ' combo. The display name is passed twice to RunReport.
            str212Form = m_arrReportType(cboForm.SelectedIndex)
            s212Form = cboForm.Items(cboForm.SelectedIndex)

            ' With a count of 1, Minimum and Maximum are both 1, and the single pass sets Value to
            ' 1, which stays in range.
            prgReplicate.Minimum = 1
            prgReplicate.Maximum = txtNum.Value
            prgReplicate.Visible = True
            System.Windows.Forms.Application.DoEvents()

            For intCtr = 1 To txtNum.Value
                prgReplicate.Value = intCtr
                System.Windows.Forms.Application.DoEvents()

                ' Each pass copies the original ShipmentID, not the copy from the pass before, so
                ' every new shipment comes from the same source.
                lngNewShipmentID = HazShipperCommonAll.CopyShipment(Sys, ShipmentID, "", "", 0, objThisShip.CustomerID, False, "", 0, 0, 0, 0, "", "")

                ' A copy that fails validation is not reloaded, saved, listed or printed, and the
                ' loop moves on to the next one.
                If HazShipperCommon.ValidShipment(Sys, lngNewShipmentID, strError, Nothing, False, 0, "", "", "", "", 0, "", False, "", 0) Then
                    'Load objThisShip
                    objThisShip = New clsShipment

                    objThisShip.Sys = Sys
                    objThisShip.ShipmentID = lngNewShipmentID
                    objThisShip.LoadShipment()
                    HazShipperCommon.SetCertType(Sys, objThisShip)
                    objThisShip.SaveShipment()
                    ' Each ID gets a trailing ", " so the IDs can be joined into the SQL IN list
                    ' later.
                    strShipmentIDList = strShipmentIDList & objThisShip.ShipmentID & ", "

                    ' Added 3/26/2003 - the ability to send a repl shipment to the printer before save
                    VBP_Library.RunReport(Sys, str212Form, s212Form, s212Form, "", "PRINTPAPERWORK.SHIPMENTID = " & lngNewShipmentID, "", "N", "N", "", "", True, False, "", lngNewShipmentID, 0, 0, 0, "", Max(txtCopies.Value, 1))
                End If
            Next intCtr

            ' The count in this message is the number asked for in txtNum, not the number of
            ' copies that passed validation.
            MsgBox("Shipment Replicated " & txtNum.Value & " times!", MsgBoxStyle.Exclamation, "Haz-Shipper")

            ' An empty list means no copy passed validation, so there is no manifest prompt.
            If Len(Trim(strShipmentIDList)) > 0 Then
                ' Removes the final ", ". For example, "101, 102, " has length 10 and becomes the
                ' first 8 characters, "101, 102".
                strShipmentIDList = Microsoft.VisualBasic.Left(strShipmentIDList, Len(strShipmentIDList) - 2)

                ' Added 9/22/2003 - If they need to update their Manifest to ACCEPT these shipments Log2Manifest = 1
                If MsgBox("Accept this shipment(s) and log them to the Manifest?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.Yes Then
                    ' The same variable is reused to hold the full UPDATE statement that runs on
                    ' the next line.
                    strShipmentIDList = "UPDATE Shipments SET Log2Manifest = 1 WHERE ShipmentID IN (" & strShipmentIDList & ")"
                    Sys.objCommonDB.ExecuteSQL(strShipmentIDList)
                End If
            End If

            prgReplicate.Visible = False
            System.Windows.Forms.Application.DoEvents()
            ' The form closes on success. The re-enabling below matters only when the count was
            ' zero or no form is selected.
            Close()
        ElseIf txtNum.Value > 0 Then
            ' A count above zero with no selected form lands here.
            MsgBox("Please Select a Form!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        Else
            MsgBox("Please Enter the # of Shipments to Replicate!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        End If

        ' Reached after either validation message, so the user can correct the input and try
        ' again.
        cmdOK.Enabled = True
        cmdCancel.Enabled = True
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rstTemp As CommonDBLayer.Arrayset
        Dim strSQL As String
        Dim objShip As clsShipment

        ' Reads the company's report preference flags. Quotes in CompanyID are doubled before the
        ' value is placed inside the SQL literal.
        strSQL = "SELECT UseCRViewer, UseAltSeq, UPSLaserForm, UseFedExLarge, UseNewSubRisk, UseFedExForm FROM Company " & " WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"

        ' If the query fails or returns no row, the combo stays empty and the array stays
        ' unallocated. cmdOK_Click then rejects any attempt to replicate.
        If Not Sys.objCommonDB.OpenArraySet(strSQL, rstTemp) Then GoTo ExitHere
        If rstTemp.IsEmptySet Then GoTo ExitHere

        objShip = New clsShipment

        objShip.Sys = Sys
        objShip.ShipmentID = ShipmentID
        objShip.LoadShipment()

        With objShip
            ' Modes 207, 11 and 13 all get the Airborne item first. Only 11 and 13 skip the rest,
            ' so 207 also gets the forms added below.
            If .ModeID = 207 Or .ModeID = 11 Or .ModeID = 13 Then
                cboForm.Items.Add("Airborne (212)")
                ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                m_arrReportType(cboForm.Items.Count - 1) = "AIRBORNE"

                If (.ModeID = 11) Or (.ModeID = 13) Then GoTo SelectReport
            End If

            ' Only RegType 1 uses this branch. Every other RegType, including 2, uses the Else
            ' branch.
            If .RegType = 1 Then
                Select Case .ModeNum
                    Case 2, 3, 4  ' Pack
                        cboForm.Items.Add("Shipper Declaration")
                        ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                        m_arrReportType(cboForm.Items.Count - 1) = "LASERAIRBILLALT"

                    Case 6, 7  ' Ground
                        cboForm.Items.Add("UPS Form")
                        ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                        m_arrReportType(cboForm.Items.Count - 1) = "UPSFORM"

                        ' UPS Laser Form
                        If rstTemp.DefField("UPSLaserForm").Value(-1) <> False Then m_arrReportType(cboForm.Items.Count - 1) = "UPSLASERFORM"

                    Case 8  ' Fedex
                        cboForm.Items.Add("FedEx Ground")
                        ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)

                        ' FedEx Laser Form
                        If rstTemp.DefField("UseFedExForm").Value(-1) <> False Then
                            m_arrReportType(cboForm.Items.Count - 1) = "FEDEXLASERFORM"
                        Else
                            m_arrReportType(cboForm.Items.Count - 1) = "FEDEXGROUND"
                        End If

                        ' FedEx Large Label 4 x 6 in
                        If rstTemp.DefField("UseFedExLarge").Value(-1) <> False Then m_arrReportType(cboForm.Items.Count - 1) = "FEDEXGROUNDLARGE"

                    Case 9
                        cboForm.Items.Add("MultiModal Dangerous Goods Declaration")
                        ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                        ' The Portuguese flag picks a separate report key under the same display
                        ' name.
                        If objShip.Portuguese Then
                            m_arrReportType(cboForm.Items.Count - 1) = "LASERMULTIMODALBRAZIL"
                        Else
                            m_arrReportType(cboForm.Items.Count - 1) = "LASERMULTIMODAL"
                        End If

                    Case Else
                        cboForm.Items.Add("Laser Ground Bill")
                        ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                        m_arrReportType(cboForm.Items.Count - 1) = "LASERGROUNDBILL"
                End Select
            Else
                Select Case .ModeNum
                    Case 2, 3, 6, 7
                        ' Mode 12 gets the FedEx alternate declaration instead of the standard
                        ' one.
                        If .ModeID = 12 Then
                            cboForm.Items.Add("Shipper Declaration (LOGOS #157295 6/01)")
                            ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                            ' FEDEX ALT Form
                            m_arrReportType(cboForm.Items.Count - 1) = "LASERAIRBILLFEDEXALT"
                        Else
                            cboForm.Items.Add("Shipper Declaration")
                            ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                            m_arrReportType(cboForm.Items.Count - 1) = "LASERAIRBILLALT"
                        End If

                        ' For RegType 2, extra items are added after the declaration. Mode 12 gets
                        ' one, and other modes get three A4 or open and closed variants.
                        If .RegType = 2 Then
                            If .ModeID = 12 Then
                                cboForm.Items.Add("FedEx USA AirBill")
                                ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                                m_arrReportType(cboForm.Items.Count - 1) = "FEDEXUSAAIRBILL"
                            Else
                                cboForm.Items.Add("Shipper Declaration (A4)")
                                ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                                m_arrReportType(cboForm.Items.Count - 1) = "LASERAIRBILLA4ALT"

                                cboForm.Items.Add("Shippers Declaration (open faced)")
                                ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                                m_arrReportType(cboForm.Items.Count - 1) = "SHIPPERSDECOPEN"

                                cboForm.Items.Add("Shippers Declaration (closed faced)")
                                ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                                m_arrReportType(cboForm.Items.Count - 1) = "SHIPPERSDECCLOSED"
                            End If
                        End If
                    ' Same handling as the matching case in the RegType 1 branch.
                    Case 9
                        cboForm.Items.Add("MultiModal Dangerous Goods Declaration")
                        ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                        If objShip.Portuguese Then
                            m_arrReportType(cboForm.Items.Count - 1) = "LASERMULTIMODALBRAZIL"
                        Else
                            m_arrReportType(cboForm.Items.Count - 1) = "LASERMULTIMODAL"
                        End If

                    Case Else
                        cboForm.Items.Add("Laser Ground Bill")
                        ReDim Preserve m_arrReportType(cboForm.Items.Count - 1)
                        m_arrReportType(cboForm.Items.Count - 1) = "LASERGROUNDBILL"
                End Select
            End If
        End With
' Every path that reaches this label has added at least one item, so index 0 exists. The Airborne
' item is first whenever it was added.
SelectReport:
        cboForm.SelectedIndex = 0

' Jumping here skips selecting an item, which leaves SelectedIndex at -1.
ExitHere:
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
       ' Opens the help for this form through ShowHelp, using ToolTip1 and the given topic string.
       ShowHelp(Me, ToolTip1, "1073", False, False)
    End Sub

End Class
