' Fills a printed UPS hazardous-materials form for one shipment and lets the user preview or print
' it as a report. The caller sets Sys and ShipmentID before the form loads. Load moves every label
' onto Image1, then reads the shipment's PrintPaperWork rows and writes header fields and one
' shipping-name label per row position. Preview and Print both call VBP_Library.RunReport filtered
' on the same ShipmentID, store the result in RanReport and close the form. Print first reads the
' company's UseCRViewer flag to choose one argument of that call.
Imports VB = Microsoft.VisualBasic
Imports CommonSystem
Imports CommonDBLayer
Imports CommonSystem.clsDefs

Imports CommonDBLayer.Arrayset
Imports CommonDBLayer.clsDBConnSupport
Imports CommonDBLayer.clsWrite
Imports CommonSystem.clsSystem
Imports CommonSystem.clsErrorHandler
Imports CommonSystem.modMain
Imports CommonSystem.clsSecurity
Imports CommonSystem.clsString
Imports CommonSystem.SystemUser

Public Class frmUPSForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the database, security and report access used by every handler, so it must be set
    ''' before the form loads.
    ''' </summary>
    Public Sys As clsSystem
    ''' <summary>
    ''' Concatenated unquoted into both the SQL WHERE clause and the report selection formula.
    ''' </summary>
    Public ShipmentID As Long
    ''' <summary>
    ''' Holds RunReport's return value. It stays False if the form is closed with Exit, or if Print
    ''' stops before running the report.
    ''' </summary>
    Public RanReport As Boolean

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Call HelpFile.ShowHelp(Me, ToolTip1, "", False, False)
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        RanReport = VBP_Library.RunReport(Sys, "UPSForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim strSQL As String
        Dim objRSCompany As Arrayset

        ' Doubling apostrophes in the company ID keeps one from ending the SQL string literal
        ' early.
        strSQL = "SELECT UseCRViewer FROM Company WHERE CompanyID = '" & VB.Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, objRSCompany) Then
            ' An empty company row stops here without running the report or closing the form.
            If objRSCompany.IsEmptySet Then
                Exit Sub
            End If
        Else
            MsgBox("Error reading company table.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Read Error")
            Exit Sub
        End If

        ' The two calls differ only in the twelfth argument: True when UseCRViewer is 0, otherwise
        ' False, as Preview passes.
        If objRSCompany.DefField("UseCRViewer").Value(-1) = 0 Then
            RanReport = VBP_Library.RunReport(Sys, "UPSForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", True, False, "", ShipmentID, 0, 0, 0, "", 1)
        Else
            RanReport = VBP_Library.RunReport(Sys, "UPSForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        End If
        Me.Close()
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intIndex As Integer
        ' Counts down because adding a control to Image1 removes it from the form's Controls,
        ' which shifts later indexes; counting up would skip labels.
        For intIndex = (Controls.Count - 1) To 0 Step -1
            If TypeOf Controls(intIndex) Is Label Then
                Image1.Controls.Add(Controls(intIndex))
            End If
        Next
        '**  Whether or not a report ran successfully
        RanReport = False

        Dim objRSCompany As Arrayset
        Dim objRSPrint2 As Arrayset
        Dim strSQL As String
        Dim islandID As Long
        Dim LastCustID As Long
        Dim i As Long
        Dim j As Long
        Dim k As Long
        Dim ctl As Label
        Dim LastPkgQty As Long



        ' The inner join leaves out chemicals with no PrintPaperWork2 row. Sorting by OverpackID
        ' descending, then PackageID, keeps rows of one package and overpack together, and the
        ' loop below relies on that to detect group changes.
        strSQL = "SELECT PrintPaperWork.EmergencyNum, PrintPaperWork.CustName, PrintPaperWork.[UPS#] As UPSNum, " &
                 "PrintPaperWork.DeptUPSNum, PrintPaperWork.ShippingName, PrintPaperWork.Qty, " &
                 "PrintPaperWork.Units, PrintPaperWork.UPSBuild, PrintPaperWork.EmployeeName, " &
                 "PrintPaperWork.ModeID, PrintPaperWork.ModeNum, PrintPaperWork.AddBasic, " &
                 "PrintPaperWork.DeptCompanyID, PrintPaperWork.QtyAndUnits, PrintPaperWork.PackageQTY, " &
                 "PrintPaperWork.BOXTYPE, PrintPaperWork.OverPackType, PrintPaperWork.NumOverpacks, " &
                 "PrintPaperWork.Weight, PrintPaperWork.WeightType, PrintPaperWork.ShipmentCount, " &
                 "PrintPaperWork.PackageID, PrintPaperWork.OverpackID, PrintPaperWork.ShipmentID, " &
                 "PrintPaperWork2.FedExShipperName, PrintPaperWork.ChemicalID " &
                 " FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID " &
                 "WHERE " &
                 "PrintPaperWork.ShipmentID = " & ShipmentID &
                 " order by PrintPaperWork.OverpackID desc, PrintPaperWork.PackageID"

        If Sys.objCommonDB.OpenArraySet(strSQL, objRSPrint2) Then
            With objRSPrint2
                If Not .IsEmptySet Then
                    ' Cleared first, so the number appears only when the company row is read and
                    ' NoPhone is 0.
                    lblEmergencyNum.Text = ""
                    '**  Determine whether or not to print the EmergencyNum on the UPS Form
                    strSQL = "SELECT NoPhone FROM Company  WHERE CompanyID = '" & VB.Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
                    If Sys.objCommonDB.OpenArraySet(strSQL, objRSCompany) Then
                        If Not objRSCompany.IsEmptySet Then
                            If objRSCompany.DefField("NoPhone").Value(-1) = 0 Then
                                lblEmergencyNum.Text = .DefField("EmergencyNum").Value(-1)
                            End If
                        End If
                    End If

                    lblCustName.Text = .DefField("CustName").Value(-1)
                    ' A DeptCompanyID that is blank after trimming falls back to the customer's
                    ' UPS number.
                    If VB.Len(VB.Trim(.DefField("DeptCompanyID").Value(-1))) > 0 Then   '**  If a DeptCompanyId display Department UPSNum
                        lblUPSNum.Text = .DefField("DeptUPSNum").Value(-1)  '**  Else Display customer UPSNum
                    Else
                        lblUPSNum.Text = .DefField("UPSNum").Value(-1)
                    End If
                    lblUPSBuild.Text = .DefField("UPSBuild").Value(-1)
                    lblEmployeeName.Text = .DefField("EmployeeName").Value(-1)
                    ' Uses today's date at load time, not a date from the shipment.
                    lblDate.Text = Format(Now, "Short Date")


                    '**  Have a "X" in the check box which indicates how the material is shipped
                    lblGround1.Visible = Not (.DefField("ModeNum").Value(-1) <> 7)

                    ' ModeNum 7 shows lblGround1 and hides lblGround2 and lblAir1; any other mode
                    ' does the reverse.
                    lblGround2.Visible = Not (.DefField("ModeNum").Value(-1) = 7)
                    lblAir1.Visible = Not (.DefField("ModeNum").Value(-1) = 7)

                    ' Both trackers start from the first row, so the first row never adds a group
                    ' break. LastCustID holds an overpack ID despite its name.
                    LastPkgQty = .DefField("PackageID").Value(-1)
                    LastCustID = .DefField("OverPackID").Value(-1)

                    '---------------------------------------------------------------------------------------------------------
                    Do Until .EOF
                        ' Hidden materials write nothing and leave the trackers unchanged, so
                        ' group changes are measured against the last visible row.
                        If Not HazShipperCommon.IsMaterialHidden(Sys, objRSPrint2.DefField("ShipmentID").Value(-1), objRSPrint2.DefField("ChemicalID").Value(-1)) Then
                            ' i is the position of the last label written, or 0 before any. Break
                            ' notes are appended to that earlier label, not to the current row's
                            ' label.
                            ctl = Image1.Controls.Item("_lblShippingName_" & i)
                            ' A new PackageID appends the current row's OverPackType, indented 17
                            ' spaces, with carriage returns turned into spaces. It also shows the
                            ' divider line for the previous position.
                            If LastPkgQty <> .DefField("PackageID").Value(-1) Then
                                ctl.Text = ctl.Text & vbCrLf & vbCrLf & VB.Space(17) &
                                VB.Replace(.DefField("OverPackType").Value(-1), vbCr, " ")
                                If Image1.Controls.Item("_ShipLine_" & .AbsolutePosition - 1) IsNot Nothing Then Image1.Controls.Item("_ShipLine_" & .AbsolutePosition - 1).Visible = True
                            End If
                            ' A new overpack appends "Overpack Used", plus " x N" when
                            ' NumOverPacks is above 1. For example, 3 gives "Overpack Used  x 3"
                            ' with two spaces.
                            If LastCustID <> .DefField("OverPackID").Value(-1) Then
                                ctl.Text = ctl.Text & vbCrLf & VB.Space(17) & "Overpack Used " &
                                IIf(.DefField("NumOverPacks").Value(-1) > 1, " x " & .DefField("NumOverPacks").Value(-1), "")
                            End If
                            ' Labels are named by record position. A row beyond the last label on
                            ' Image1 gets Nothing, so it is neither shown nor used to update the
                            ' trackers.
                            ctl = Image1.Controls.Item("_lblShippingName_" & .AbsolutePosition)
                            If ctl IsNot Nothing Then
                                ' With a ShipmentCount of 1 the text includes the package count
                                ' and box type, e.g. "Name, AddBasic,  2 Drum x 5 L". A Qty of 0
                                ' prints "Empty" instead of QtyAndUnits.
                                If .DefField("ShipmentCount").Value(-1) = 1 Then
                                    ctl.Text = .DefField("ShippingName").Value(-1) &
                                               IIf(VB.Len(VB.Trim(.DefField("AddBasic").Value(-1))) > 0, ", " & .DefField("AddBasic").Value(-1), "") &
                                               ", " & " " & .DefField("PackageQty").Value(-1) & " " & .DefField("BOXTYPE").Value(-1) & " x " & IIf(.DefField("Qty").Value(-1) = 0, "Empty", .DefField("QtyAndUnits").Value(-1))
                                Else
                                    ctl.Text = .DefField("ShippingName").Value(-1) &
                                               IIf(VB.Len(VB.Trim(.DefField("AddBasic").Value(-1))) > 0, ", " & .DefField("AddBasic").Value(-1), "") &
                                               ", " & IIf(.DefField("Qty").Value(-1) = 0, "Empty", .DefField("QtyAndUnits").Value(-1))
                                End If

                                ctl.Visible = True

                                LastPkgQty = .DefField("PackageID").Value(-1)
                                LastCustID = .DefField("OverPackID").Value(-1)
                                i = .AbsolutePosition
                                ' Kept for the closing notes after the loop, which need the last
                                ' visible row's ShipmentCount.
                                k = .DefField("ShipmentCount").Value(-1)
                            End If

                        End If
                        .MoveNext()
                    Loop
                    ' Closes the last visible label. It gets the package-type line when the last
                    ' PackageID is not 1 and its ShipmentCount is above 1, and the overpack line
                    ' when the last overpack ID is not 0.
                    ctl = Image1.Controls.Item("_lblShippingName_" & i)
                    If LastPkgQty <> 1 And k > 1 Then
                        ctl.Text = ctl.Text & vbCrLf & vbCrLf & VB.Space(17) &
                        VB.Replace(.DefField("OverPackType").Value(-1), vbCr, " ")
                    End If
                    If LastCustID <> 0 Then
                        ctl.Text = ctl.Text & vbCrLf & VB.Space(17) & "Overpack Used " &
                            IIf(.DefField("NumOverPacks").Value(-1) > 1, " x " & .DefField("NumOverPacks").Value(-1), "")
                    End If

                End If
            End With
        End If
    End Sub
End Class
