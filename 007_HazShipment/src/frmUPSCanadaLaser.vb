' Shows a hazardous-materials shipping form for one shipment, with label controls laid over a
' background image, and lets the user preview or print it as a report. The caller must set Sys and
' ShipmentID before the form loads, because Form_Load reads them to query the PrintPaperWork rows
' for that shipment and fill the labels. Both report buttons pass RunReport a filter on the same
' ShipmentID, store its result in RanReport and then close the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmUPSCanadaLaser
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Supplies the database, security and company context that every handler here uses; it must be
	''' assigned before the form is shown.
	''' </summary>
	Public Sys As CommonSystem.clsSystem
	Public ShipmentID As Long
	
    ''' <summary>
    ''' Reset to False on load and then holds whatever the last RunReport call returned.
    ''' </summary>
    Public RanReport As Boolean
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

		Me.Close()

	End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click

		HelpFile.ShowHelp(Me, ToolTip1, "", False, False)
		
	End Sub
    Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click

		' Preview differs from the direct-print call only in the twelfth argument, which is False
		' here.
		RanReport = RunReport(Sys, "UPSCanadaLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
		Me.Close()
		
	End Sub
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click

		Dim CompanyRs As CommonDBLayer.Arrayset
		Dim SqlStr As String
		
		' Check to see if the company is setting allows us to
		'  preview this report or not
		CompanyRs = Nothing
        ' Doubling single quotes keeps a company ID that contains an apostrophe inside the SQL
        ' string literal.
        SqlStr = "SELECT UseCRViewer FROM Company WHERE CompanyID = '" & VB.Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"

        ' If the query fails or finds no company row, no report runs and the form stays open.
        If Sys.objCommonDB.OpenArraySet(SqlStr, CompanyRs) Then
            If CompanyRs.IsEmptySet() Then GoTo EventExitSub

            ' A UseCRViewer value of 0 sends True as the twelfth RunReport argument; any other
            ' value gives the same call the Preview button makes.
            If CompanyRs.DefField("UseCRViewer").Value(-1) = 0 Then
                RanReport = RunReport(Sys, "UPSCanadaLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", True, False, "", ShipmentID, 0, 0, 0, "", 1)
            Else
                RanReport = RunReport(Sys, "UPSCanadaLaserForm", "UPS HazmatForm", "UPS Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
            End If

            Me.Close()
        End If
		
EventExitSub: 
		
	End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim CompanyRs As CommonDBLayer.Arrayset
        Dim PaperRs As CommonDBLayer.Arrayset

        Dim SqlStr As String
        Dim WorkStr As String
        Dim idx As Integer
        Dim Pieces As Integer
        Dim PreviousPackID As Long
        Dim PreviousOverPackID As Long
        Dim CurrentPackID As Long
        Dim CurrentOverPackID As Long
        Dim ShipmentCount As Long

        CompanyRs = Nothing
        PaperRs = Nothing
        WorkStr = ""

        ' Move each label control from the form into the Image1 control. This will place the text
        ' on top of the form graphic.
        idx = Me.Controls.Count - 1
        ' The loop counts down because adding a control to Image1 removes it from Me.Controls and
        ' shifts the higher indices, which would skip labels in a forward loop.
        While idx >= 0
            If (TypeOf Me.Controls(idx) Is Label) Then
                Image1.Controls.Add(Me.Controls(idx))
            End If
            idx = idx - 1
        End While

        ' Assume was not successful
        RanReport = False

        ' Get a copy of the label record
        SqlStr = "SELECT PrintPaperWork.EmergencyNum, PrintPaperWork.CustName, " _
          & "PrintPaperWork.[UPS#] As UPSNum, PrintPaperWork.DeptUPSNum, " _
          & "PrintPaperWork.ShippingName, PrintPaperWork.Qty, " _
          & "PrintPaperWork.Units, PrintPaperWork.UPSBuild, " _
          & "PrintPaperWork.EmployeeName, PrintPaperWork.ModeID, " _
          & "PrintPaperWork.ModeNum, PrintPaperWork.AddBasic, " _
          & "PrintPaperWork.DeptCompanyID, PrintPaperWork.QtyAndUnits, " _
          & "PrintPaperWork.PackageQTY, PrintPaperWork.BOXTYPE, " _
          & "PrintPaperWork.OverPackType, PrintPaperWork.NumOverpacks, " _
          & "PrintPaperWork.Weight, PrintPaperWork.WeightType, " _
          & "PrintPaperWork.ShipmentCount, " _
          & "PrintPaperWork.PackageID, " _
          & "PrintPaperWork.OverpackID, PrintPaperWork.ShipmentID, " _
          & "PrintPaperWork2.FedExShipperName " _
          & " FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON " _
          & "PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID WHERE " _
          & "PrintPaperWork.ShipmentID = " & ShipmentID & " order by " _
          & "PrintPaperWork.OverpackID desc, PrintPaperWork.PackageID"

        If Sys.objCommonDB.OpenArraySet(SqlStr, PaperRs) Then
            With PaperRs
                If Not .IsEmptySet() Then
                    lblEmergencyNum.Text = ""
                    ' The emergency number stays blank unless the company row exists and its
                    ' NoPhone value is 0.
                    SqlStr = "SELECT NoPhone FROM Company WHERE CompanyID = '" _
                      & VB.Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
                    If Sys.objCommonDB.OpenArraySet(SqlStr, CompanyRs) Then
                        If Not CompanyRs.IsEmptySet() Then
                            If CompanyRs.DefField("NoPhone").Value(-1) = 0 Then
                                lblEmergencyNum.Text = .DefField("EmergencyNum").Value(-1)
                            End If
                        End If
                    End If
                    lblCustName.Text = .DefField("CustName").Value(-1)
                    ' #563 - only one company uses the UPSNumValvidor field
                    If Sys.objSecurity.Flags = "VALVIDOR" Then
                        Dim RSTemp As CommonDBLayer.Arrayset : RSTemp = Nothing
                        Dim SQLTemp As String
                        SQLTemp = "SELECT Shipments.UPSNumValvidor " _
                                & "FROM (Shipments INNER JOIN Company ON Shipments.COMPANYID=Company.CompanyID) LEFT JOIN Departments " _
                                & "ON Shipments.COMPANYID=Departments.COMPANYID AND Shipments.DEPARTMENT=Departments.DEPARTMENT " _
                                & "WHERE Shipments.ShipmentID = " & NC(.DefField("ShipmentID").Value(-1))

                        If Sys.objCommonDB.OpenArraySet(SQLTemp, RSTemp) Then
                            If RSTemp.IsEmptySet = False Then
                                .DefField("UPSNum").Value(-1) = RSTemp.DefField("UPSNumValvidor").Value(-1)
                                .DefField("DeptUPSNum").Value(-1) = RSTemp.DefField("UPSNumValvidor").Value(-1)
                            End If
                        End If
                    End If

                    ' A non-blank DeptCompanyID selects the department's UPS number; otherwise the
                    ' row's own UPS number is used.
                    If VB.Len(VB.Trim(.DefField("DeptCompanyID").Value(-1))) > 0 Then
                        lblUPSNum.Text = .DefField("DeptUPSNum").Value(-1)
                    Else
                        lblUPSNum.Text = .DefField("UPSNum").Value(-1)
                    End If
                    lblEmployeeName.Text = .DefField("EmployeeName").Value(-1)
                    lblDate.Text = VB.Format(VB.Now, "Short Date")

                    ' Rows come sorted by OverpackID descending, then PackageID, so these IDs
                    ' belong to the first row and are not updated inside the loop.
                    CurrentPackID = .DefField("PackageID").Value(-1)
                    CurrentOverPackID = .DefField("OverPackID").Value(-1)
                    WorkStr = ""
                    While .EOF = False
                        ' With more than one piece per shipment, each row whose PackageID differs
                        ' from the first row's adds an indented line with its overpack type, and
                        ' carriage returns become spaces so the line stays whole.
                        If CurrentPackID <> .DefField("PackageID").Value(-1) _
                          And .DefField("ShipmentCount").Value(-1) > 1 Then
                            WorkStr = WorkStr & ControlChars.NewLine & "                 " & VB.Replace(.DefField("OverPackType").Value(-1), Chr(13), Chr(32))
                        End If

                        ' A row whose OverpackID differs from the first row's adds an indented
                        ' "Overpack Used" line, with " x N" only when NumOverPacks is greater than
                        ' 1.
                        If CurrentOverPackID <> .DefField("OverPackID").Value(-1) Then
                            WorkStr = WorkStr & ControlChars.NewLine _
                                      & "                 Overpack Used " _
                                      & IIf(.DefField("NumOverPacks").Value(-1) > 1, " x " & .DefField("NumOverPacks").Value(-1), "")
                        End If
                        ' Every row after the first starts on a new line. A row reads shipping
                        ' name, then ", " and AddBasic when AddBasic is not blank, then a trailing
                        ' ", ".
                        WorkStr = WorkStr & IIf(.AbsolutePosition > 0, ControlChars.NewLine, "") _
                                  & .DefField("ShippingName").Value(-1) _
                                  & IIf(VB.Len(VB.Trim(.DefField("AddBasic").Value(-1))) > 0, ", " & .DefField("AddBasic").Value(-1), "") _
                                  & ", "
                        ' With ShipmentCount 1, PackageQty 2, BOXTYPE "Drum" and QtyAndUnits "5
                        ' L", the row ends "2 Drum x 5 L". A Qty of 0 replaces the quantity text
                        ' with "Empty" in both branches.
                        If .DefField("ShipmentCount").Value(-1) = 1 Then
                            WorkStr = WorkStr & .DefField("PackageQty").Value(-1) & " " & .DefField("BOXTYPE").Value(-1) _
                                  & " x " & IIf(.DefField("Qty").Value(-1) = 0, "Empty", .DefField("QtyAndUnits").Value(-1))
                        Else
                            WorkStr = WorkStr & IIf(.DefField("Qty").Value(-1) = 0, "Empty", .DefField("QtyAndUnits").Value(-1))
                        End If

                        ' The last row's IDs and ShipmentCount are kept so the lines after the
                        ' loop can close the list.
                        PreviousPackID = .DefField("PackageID").Value(-1)
                        PreviousOverPackID = .DefField("OverPackID").Value(-1)
                        Pieces = .AbsolutePosition
                        ShipmentCount = .DefField("ShipmentCount").Value(-1)
                        .MoveNext()
                    End While
                    ' When the loop ends on a PackageID other than 1 and ShipmentCount is above 1,
                    ' the overpack type is added once more as a final indented line.
                    If PreviousPackID <> 1 And ShipmentCount > 1 Then
                        WorkStr = WorkStr & ControlChars.NewLine & "                 " & VB.Replace(.DefField("OverPackType").Value(-1), Chr(13), Chr(32))
                    End If
                    ' A nonzero final OverpackID adds a closing "Overpack Used" line, built the
                    ' same way as the one inside the loop.
                    If PreviousOverPackID <> 0 Then
                        WorkStr = WorkStr & ControlChars.NewLine _
                                  & "                 Overpack Used " _
                                  & IIf(.DefField("NumOverPacks").Value(-1) > 1, " x " & .DefField("NumOverPacks").Value(-1), "")
                    End If
                End If
            End With

            ' All shipping entries go into one label as a multi-line string; when the query
            ' succeeds but returns no rows, the label is set to an empty string.
            lblShippingName.Text = WorkStr
            PaperRs = Nothing
        End If

    End Sub
End Class
