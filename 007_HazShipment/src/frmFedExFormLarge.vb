' Shows a FedEx ground hazmat form for one shipment and lets the user preview or print it. The
' caller sets Sys and ShipmentID before the form loads. Form_Load fills pre-placed labels from the
' PrintPaperWork rows for that shipment. The preview and print buttons pass the same shipment
' filter to RunReport, store its result in RanReport and close the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer
Partial Public Class frmFedExFormLarge
	Inherits System.Windows.Forms.Form
	
	Public Sys As CommonSystem.clsSystem
	Public ShipmentID As Long
	''' <summary>
	''' Set to False on load, then to RunReport's result by preview or print, so the caller can
	''' check it after the form closes.
	''' </summary>
	Public RanReport As Boolean
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		HelpFile.ShowHelp(Me, ToolTip1, "", False, False)
	End Sub
	
	Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click
		' Preview passes False as the twelfth argument. Print passes True there only when the
		' company has UseCRViewer set to 0.
		RanReport = RunReport(Sys, "FEDEXGROUNDLARGE", "FedEx HazmatForm", "FedEx Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim rs As Arrayset = Nothing
        Dim sql As String

        sql = "SELECT UseCRViewer FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
        ' If the company query fails or returns no row, the handler exits without running a
        ' report, and the form stays open.
        If (Sys.objCommonDB.OpenArraySet(sql, rs)) Then
            If rs.IsEmptySet Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        ' A value of 0 selects True for the twelfth argument. Any other value makes this call
        ' identical to preview.
        If rs.DefField("UseCRViewer").Value(-1) = 0 Then
            RanReport = RunReport(Sys, "FEDEXGROUNDLARGE", "FedEx HazmatForm", "FedEx Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", True, False, "", ShipmentID, 0, 0, 0, "", 1)
        Else
            RanReport = RunReport(Sys, "FEDEXGROUNDLARGE", "FedEx HazmatForm", "FedEx Hazmat Form", "", "PRINTPAPERWORK.SHIPMENTID = " & ShipmentID, "", "N", "N", "", "", False, False, "", ShipmentID, 0, 0, 0, "", 1)
        End If

        Close()
    End Sub
	
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Integer
		Dim rsPrintPaperwork As Arrayset = Nothing
		Dim rsComp As Arrayset = Nothing
		Dim sql As String
		Dim tempShippingName As String
		
		'Put all controls of type label into the Image1 component
		For i = Controls.Count - 1 To 0 Step -1
			' The loop counts down because adding a label to Image1 removes it from the form's
			' Controls collection. Counting up would skip whichever control shifts into the freed
			' index.
			If TypeOf Controls.Item(i) Is System.Windows.Forms.Label Then
				Image1.Controls.Add(Controls.Item(i))
			End If
		Next 

        RanReport = False

        sql = "SELECT EmergencyNum, CustName, CompanyFedExNum, ShippingName, QtyAndUnits, Qty, Units, UPSBuild, " & "EmployeeName, ModeNum, UserField, Name, CityStateZip, AddBasic, " & "BoxType, OverPacked, OverPackType, ShipMarine, PackageQty, ShipmentID, ChemicalID " & "FROM PrintPaperWork WHERE ShipmentID = " & ShipmentID
        If Sys.objCommonDB.OpenArraySet(sql, rsPrintPaperwork) Then
            With rsPrintPaperwork
                If Not .IsEmptySet Then
                    ' The number is cleared first and filled only when the company row exists with
                    ' NoPhone equal to 0. A failed or empty company query leaves it blank.
                    lblEmergencyNum.Text = ""
                    sql = "SELECT NoPhone FROM Company " & " WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
                    If Sys.objCommonDB.OpenArraySet(sql, rsComp) Then
                        If Not rsComp.IsEmptySet Then
                            If rsComp.DefField("NoPhone").Value(-1) = 0 Then
                                lblEmergencyNum.Text = .DefField("EmergencyNum").Value(-1)
                            End If
                        End If
                    End If
                    ' These header labels take their values from the first row, before the loop
                    ' moves the cursor.
                    lblUserField.Text = .DefField("UserField").Value(-1)
                    lblFedExNum.Text = .DefField("CompanyFedExNum").Value(-1)
                    lblUPSBuild.Text = .DefField("UPSBuild").Value(-1)
                    lblEmployeeName.Text = .DefField("EmployeeName").Value(-1)
                    lblCustomer.Text = Trim(.DefField("Name").Value(-1)) & ", " & .DefField("CityStateZip").Value(-1)

                    Do While Not .EOF
                        ' A hidden material still advances the cursor, so its label slot stays
                        ' unused and later rows keep their positions.
                        If Not HazShipperCommon.IsMaterialHidden(Sys, rsPrintPaperwork.DefField("ShipmentID").Value(-1), rsPrintPaperwork.DefField("ChemicalID").Value(-1)) Then

                            tempShippingName = .DefField("ShippingName").Value(-1)

                            If .DefField("ShipMarine").Value(-1) <> False Then
                                tempShippingName = tempShippingName & ", MARINE POLLUTANT"
                            End If

                            If (Len(Trim(.DefField("AddBasic").Value(-1))) > 0) Then
                                tempShippingName = tempShippingName & ", " & .DefField("AddBasic").Value(-1)
                            End If

                            ' For example, PackageQty 2, BoxType DRUM and Qty 0 append ", 2 DRUM x
                            ' Empty". A nonzero Qty uses QtyAndUnits instead.
                            tempShippingName = tempShippingName & ", " & .DefField("PackageQty").Value(-1) & " " & .DefField("BOXTYPE").Value(-1) & " x " & IIf(.DefField("Qty").Value(-1) = 0, "Empty", .DefField("QtyAndUnits").Value(-1))
                            ' The row at AbsolutePosition n fills the label named
                            ' _lblShippingName_n. Rows with no matching label on the form are not
                            ' shown.
                            If Image1.Controls("_lblShippingName_" & .AbsolutePosition) IsNot Nothing Then
                                Image1.Controls("_lblShippingName_" & .AbsolutePosition).Text = tempShippingName
                                Image1.Controls("_lblShippingName_" & .AbsolutePosition).Visible = True
                            End If
                        End If

                        .MoveNext()

                        ' The separator after the previous row is shown only when another record
                        ' follows, so no line appears after the last row.
                        If Not .EOF = True AndAlso Image1.Controls("_ShipLine_" & .AbsolutePosition - 1) IsNot Nothing Then
                            ' If it's the last record, End of file is hit and the switch would error. Therefore, I put it in the If loop.
                            Image1.Controls("_ShipLine_" & .AbsolutePosition - 1).Visible = True
                        End If


                    Loop

                End If

            End With
        End If
	End Sub
End Class
