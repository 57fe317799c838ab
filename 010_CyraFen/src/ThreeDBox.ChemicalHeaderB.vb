' Lays out the shipping-paper section report per group, deciding at format time which hazmat
' fields, battery warnings and hazard labels appear. The chemical group header reads
' PrintPaperWork and ShipChemical for the current chemical, then runs a chain of visibility rules
' in which later rules can override earlier ones. The other chemical header hides its RQ marker in
' BeforePrint. The shipment footer reads the Label and Class columns of ShipPackage for the
' package or overpack and places up to nine distinct labels through SetLabels, with an optional
' limited-quantity label after them. OverPackID is read by both the header and the footer.
Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub grpHeaderChemicalID_B_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpHeaderChemicalID_B.Format

        Dim objChemical As CommonDBLayer.Arrayset = Nothing
        ' If either query returns no rows, the handler exits before touching any control, so the
        ' header keeps whatever visibility and height it had from the previous format.
        Dim strSQL As String = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & NC(txtChemicalID4.Value)
        If Sys.objCommonDB.OpenArraySet(strSQL, objChemical) = False Or objChemical.IsEmptySet Then
            Exit Sub
        End If

        Dim objHazmat As CommonDBLayer.Arrayset = Nothing
        strSQL = "SELECT ShipChemical.HazardousWaste, RQ, LTDQTY, UNNum, NoShippingPapers FROM ShipChemical WHERE ShipChemical.ChemicalID = " & NC(objChemical.DefField("ChemicalID").Value)
        If Sys.objCommonDB.OpenArraySet(strSQL, objHazmat) = False Or objHazmat.IsEmptySet Then
            Exit Sub
        End If

        ' And binds tighter than Or, so the single-shipment and no-overpack tests apply only to
        ' the exception-flag clause. An expected value other than zero, or UN2908 to UN2911,
        ' collapses the header on its own.
        If txtEXPECTED4.Value <> 0 Or InStr("UN2908|UN2909|UN2910|UN2911", CC(txtUNNum3.Value)) > 0 Or ((txtShipExc1.Value <> False) And InStr("UN2912|UN3321|UN3322|UN2913", CC(txtUNNum3.Value)) > 0) And txtShipmentCount4.Value = 1 And OverPackID = 0 Then
            grpHeaderChemicalID_B.CanGrow = False : grpHeaderChemicalID_B.Height = 0
        Else
            grpHeaderChemicalID_B.CanGrow = True
        End If

        ' This runs after the branch above, so the A197 special provision collapses the header for
        ' regulation type 2 even when CanGrow was just set to True.
        If txtRegType3.Value = 2 And IsSpecialProvUsed(Sys, NC(txtChemicalID4.Value), "A197") Then grpHeaderChemicalID_B.CanGrow = False : grpHeaderChemicalID_B.Height = 0

        'Battery Override
        TextBox3.Text = ""
        ' TextBox3 is cleared first so that a battery warning from a previous chemical never
        ' carries over. It is filled only when the NoShippingPapers flag is nonzero.
        If NC(txtNoShippingPapers.Value) Then

            ' Applies to every regulation type except 2, and to type 2 only when the chemical or
            ' company country is USA.
            If objChemical.DefField("RegType").Value <> 2 Or objChemical.DefField("RegType").Value = 2 And (objChemical.DefField("Country").Value = "USA" Or objChemical.DefField("CompanyCountry").Value = "USA") Then
                If InStr("UN3090|UN3091|UN3480|UN3481", objChemical.DefField("UNNum").Value) > 0 Then
                    ' And binds tighter than Or, so UN3090 always qualifies while UN3091 needs at
                    ' least 5 kg. The same holds for UN3480 and UN3481 below. Pounds are converted
                    ' at 0.4536: 12 lbs gives 5.44 kg and qualifies, while 10 lbs gives 4.536 kg
                    ' and does not.
                    If objChemical.DefField("UNNum").Value = "UN3090" Or objChemical.DefField("UNNum").Value = "UN3091" And objChemical.DefField("NetWeight").Value * IIf(objChemical.DefField("NetWeightType").Value = "lbs", 0.4536, 1) >= 5 Then
                        If objChemical.DefField("LithiumType").Value = 1 Then
                            TextBox3.Text = "LITHIUM METAL BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                        Else
                            TextBox3.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                        End If
                    ElseIf objChemical.DefField("UNNum").Value = "UN3480" Or objChemical.DefField("UNNum").Value = "UN3481" And objChemical.DefField("NetWeight").Value * IIf(objChemical.DefField("NetWeightType").Value = "lbs", 0.4536, 1) >= 5 Then
                        TextBox3.Text = "LITHIUM ION BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                    End If

                    ' Checked last, so for modes 1, 4 and 5 with LithiumSize 2 it replaces any
                    ' warning chosen above.
                    If (objChemical.DefField("ModeNum").Value = 1 Or objChemical.DefField("ModeNum").Value = 4 Or objChemical.DefField("ModeNum").Value = 5) And objChemical.DefField("LithiumSize").Value = 2 Then
                        TextBox3.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD AIRCRAFT AND VESSEL"
                    End If
                End If
            End If
        End If

        txtUNNum3.Visible = True
        ' The UN number is hidden for NONE, for UN2910, or when the 173.21 shipment flag is set.
        If UCase(txtUNNum3.Value) = "NONE" Or txtUNNum3.Value = "UN2910" Or txtSHIP17321.Value <> 0 Then txtUNNum3.Visible = False


        If Sys.objSecurity.CompanyID = "DELTA" Or Sys.objSecurity.CompanyID = "DELTAIATA" Then
            If UCase(txtUNNum1.Value) = "NONHAZ" Then txtUNNum1.Visible = False
        End If

        txtLimitsAndConditions.Visible = True
        ' Limits and conditions show only for UN2910 shipped under the 173.21 flag, which is
        ' exactly the case where the UN number was hidden just above.
        If Not (txtUNNum3.Value = "UN2910" And txtSHIP17321.Value <> 0) Then txtLimitsAndConditions.Visible = False
        txtIMOInstruction.Visible = (txtRegType3.Value = 3)


        ' Each control is first made visible and then hidden by its rule, so a value left over
        ' from the previous group never sticks.
        txtBulkShip1.Visible = True
        If (txtAirCargo1.Value = 0) Or OverPackID > 0 Then txtBulkShip1.Visible = False
        txtNonBulk1.Visible = True
        If (txtShipNonBulk1.Value = 0) Or txtSHIP17321.Value <> 0 Or txtSHIP173131.Value <> 0 Or OverPackID > 0 Then txtNonBulk1.Visible = False
        lbl17325.Visible = True
        If (OverPackID = 0) Or txtRegType3.Value <> 1 Then lbl17325.Visible = False
        txtExceptions1.Visible = True
        If txtShipExc1.Value = False Or OverPackID > 0 Or txtRegType3.Value = 3 Then txtExceptions1.Visible = False
        txtPSName.Visible = True
        If txtSHIP17321.Value <> 0 Then txtPSName.Visible = False


        ' From here the UN number and shipping name pass through rules whose order matters. The
        ' marine, hazardous-waste and LTD QTY-with-RQ rule re-shows both fields, and the UN3245,
        ' hazmat 6409 and battery rules after it hide them again.
        If txtRegType3.Value = 2 And txtUNNum3.Text = "UN3373" Then
            txtUNNum3.Visible = False
        End If
        If txtUNNum2.Text = "UN2800" And NC(txtNoShippingPapers1.Value) <> 0 Then
            txtUNNum3.Visible = False
            txtPSName.Visible = False
        End If

        ' Limited-quantity handling depends on regulation type: type 3 needs LTD QTY in the
        ' extended description, and type 1 also needs blnUseLTDQty. UN3373, ID8000 and modes 2, 3
        ' and 7 keep their fields.
        If (txtRegType3.Value <> 1 And txtUNNum2.Text = "UN3373") Or (blnUseLTDQty And InStr(Fields("ExtendedDesc").Value, "LTD QTY") > 0 And txtRegType3.Value = 1) Or (InStr(Fields("ExtendedDesc").Value, "LTD QTY") > 0 And txtRegType3.Value = 3) Then
            If Not txtUNNum3.Text = "UN3373" And Not txtUNNum3.Text = "ID8000" And ModeNum2.Value <> 2 And ModeNum2.Value <> 3 And ModeNum2.Value <> 7 Then
                txtUNNum3.Visible = False
                txtPSName.Visible = False
            End If
        End If

        If NC(objChemical.DefField("ShipMarine").Value) <> 0 Or NC(objHazmat.DefField("HazardousWaste").Value) <> 0 Or (objHazmat.DefField("LTDQTY").Value = "LTD QTY" And objHazmat.DefField("RQ").Value = "RQ") Then
            txtPSName.Visible = True : txtUNNum3.Visible = True
        End If

        If txtRegType3.Value = 2 And txtUNNum2.Text = "UN3245" Then
            txtPSName.Visible = False : txtUNNum3.Visible = False
        End If

        If txtHazmatID1.Value = 6409 Then
            txtPSName.Visible = False : txtUNNum3.Visible = False
        End If

        ' Batteries that need no shipping papers hide every identification and packaging field,
        ' overriding all earlier rules.
        If NC(txtNoShippingPapers.Value) <> 0 And (txtUNNum2.Text = "UN3090" Or txtUNNum2.Text = "UN3091" Or txtUNNum2.Text = "UN3480" Or txtUNNum2.Text = "UN3481") Then
            txtUNNum3.Visible = False : txtPSName.Visible = False : txtNonBulk2.Visible = False
            txtBulkShip.Visible = False : txtExceptions.Visible = False : txtBulkShip1.Visible = False
            txtExceptions1.Visible = False : txtNonBulk1.Visible = False
        End If

        ' Removes the suspected category A suffix from the printed shipping name every time the
        ' header is formatted.
        txtPSName1.Text = Replace(txtPSName1.Text, ", (Suspected category A infectious substance)", "")

    End Sub

    Private Sub grpHeaderChemicalID_A_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpHeaderChemicalID_A.BeforePrint

        ' RQ shows only for regulation type 1 with the LTD QTY ID label flag set. This handler
        ' never sets it back to visible.
        If NC(txtRegType2.Value) <> 1 Or NC(txtUSEIDLABELLTDQTY.Value) = 0 Then
            txtRQ.Visible = False
        End If

    End Sub

    Private Sub grpFooterShipmentID_B_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFooterShipmentID_B.Format

        Dim intIDX As Integer
        ' Nine slots, 0 to 8, record the label code and class already placed in each label
        ' position, so duplicates across rows are skipped.
        Dim intLabels(8) As Integer
        Dim strClasses(8) As String
        For intIDX = 0 To 8
            intLabels(intIDX) = 0 : strClasses(intIDX) = ""
        Next

        lblInhalationHazard.Visible = m_blnInhaleHVisible
        Dim intLoop As Integer
        Dim strRadioLBL As String
        ' Only the YELLOW-II and YELLOW-III radioactive label types map to II and III. Any other
        ' value, including empty, falls back to I.
        If txtRADIOLABELTYPE.Value = "YELLOW-II" Then
            strRadioLBL = "II"
        ElseIf txtRADIOLABELTYPE.Value = "YELLOW-III" Then
            strRadioLBL = "III"
        Else
            strRadioLBL = "I"
        End If

        ' Expected shipments and A197 shipments under regulation type 2 skip label placement
        ' entirely, including the limited-quantity label.
        If txtEXPECTED3.Value = True Then
            GoTo EndSub
        End If

        If (txtRegType3.Value = 2 And IsSpecialProvUsed(Sys, NC(txtChemicalID5.Value), "A197")) Then
            GoTo EndSub
        End If

        ' Keep Upright shows when either packaging code is 202.
        txtKeepUpright.Visible = False
        txtKeepUprightText.Visible = False
        If CC(txtBulkShip202_3.Text) = "202" Or CC(txtNonBulk202_3.Text) = "202" Then
            txtKeepUpright.Visible = True
            txtKeepUprightText.Visible = True
        End If


        Dim objRS As CommonDBLayer.Arrayset = Nothing
        Dim lngTemp As Integer
        Dim strSQL As String
        ' An overpack takes precedence, so its labels are read by OverpackID instead of the single
        ' package.
        If OverPackID > 0 Then
            strSQL = "SELECT Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9, Class1, Class2, Class3, Class4, Class5, Class6, Class7, Class8, Class9 FROM ShipPackage WHERE OverpackID = " & OverPackID
        Else
            strSQL = "SELECT Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9, Class1, Class2, Class3, Class4, Class5, Class6, Class7, Class8, Class9 FROM ShipPackage WHERE PackageID = " & PackageID
        End If
        If Sys.objCommonDB.OpenArraySet(strSQL, objRS) = True Then
            If Not objRS.IsEmptySet Then
                intLoop = 1
                Do Until objRS.EOF
                    ' Columns are scanned in order and the scan stops at the first label of zero
                    ' or less, so labels after a gap are ignored.
                    For intIDX = 1 To 9
                        If objRS.Fields("Label" & intIDX).Value > 0 Then
                            For lngTemp = 0 To 8
                                ' If CheckLabel returns True against any filled slot, the label
                                ' counts as already placed.
                                If CheckLabel(NC(objRS.Fields("Label" & intIDX).Value), intLabels(lngTemp), CC(objRS.Fields("Class" & intIDX).Value), strClasses(lngTemp)) = True Then
                                    Exit For
                                End If
                            Next
                            ' The inner For only ends at 9 when no slot matched, so a value above
                            ' 8 means the label is new and goes into position intLoop.
                            If lngTemp > 8 Then
                                SetLabels(intLoop, NC(objRS.Fields("Label" & intIDX).Value), CC(objRS.Fields("Class" & intIDX).Value), strRadioLBL, CC(txtUNNum5.Text))
                                intLabels(intLoop - 1) = objRS.Fields("Label" & intIDX).Value
                                strClasses(intLoop - 1) = objRS.Fields("Class" & intIDX).Value
                                intLoop += 1
                                ' Once nine labels are placed the handler returns at once, so the
                                ' limited-quantity label is not added.
                                If intLoop > 9 Then Exit Sub
                            End If
                        Else
                            Exit For
                        End If
                    Next
                    If intLoop > 9 Then Exit Sub
                    objRS.MoveNext()
                Loop
            End If
        End If

        ' Code 99 with empty class and radio text is passed at the current intLoop position, after
        ' the hazard labels.
        If m_blnShowLTDQTYLabel Then
            SetLabels(intLoop, 99, "", "", CC(txtUNNum5.Value))
        End If

EndSub:

    End Sub

End Class
