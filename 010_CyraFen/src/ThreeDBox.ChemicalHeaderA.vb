' Formats the chemical-A group header of a shipping-paper report by loading the current chemical's
' paperwork row and its shipping-chemical row, then deciding which controls appear. The header is
' collapsed for several shipment conditions, and visibility is then set in a fixed sequence of
' blocks. Later blocks override earlier ones, so moving a block changes what prints. The method
' also sets the class field m_blnShowLTDQTYLabel.
Imports CommonSystem
Imports CommonDBLayer
Imports GrapeCity.ActiveReports.Data
Imports GrapeCity.ActiveReports

Partial Public Class ThreeDBox
    Inherits SectionReport

    Private Sub grpHeaderChemicalID_A_Format(sender As Object, e As EventArgs) Handles grpHeaderChemicalID_A.Format
        Dim objRS As Arrayset = Nothing
        Dim objRSChem As Arrayset
        Dim strSQL As String

        ' The chemical ID is concatenated into the SQL as a number through NC, and the
        ' ShipChemical query below is keyed on the ChemicalID value returned by this row.
        strSQL = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & NC(txtChemicalID2.Value)
        ' Leaves every control as it was when the query fails or the chemical has no
        ' PrintPaperWork row.
        If Not Sys.objCommonDB.OpenArraySet(strSQL, objRS) Or objRS.IsEmptySet() Then
            Exit Sub
        End If

        objRSChem = Nothing
        strSQL = "SELECT ShipChemical.HazardousWaste, RQ, LTDQTY," &
                 " LithiumCells, LithiumBatteries, LithiumContentCell, LithiumContentBattery" &
                 " FROM ShipChemical" &
                 " WHERE ShipChemical.ChemicalID = " & NC(objRS.DefField("ChemicalID").Value)
        If Not Sys.objCommonDB.OpenArraySet(strSQL, objRSChem) Or objRSChem.IsEmptySet() Then
            Exit Sub
        End If

        ' Collapses the header to zero height when any listed condition holds. For example,
        ' txtUNNum1 "UN2909" is found by InStr in the pipe-separated list, so the group is hidden.
        ' The second list applies only when txtShipExc3 is set.
        If EXPECTED3.Value <> 0 Or InStr("UN2908|UN2909|UN2910|UN2911", CC(txtUNNum1.Value)) > 0 Or
           (txtShipExc3.Value <> False And InStr("UN2912|UN3321|UN3322|UN2913", CC(txtUNNum1.Value)) > 0) Or
           ShipmentCount3.Value > 1 Or OverPackID > 0 Then
            grpHeaderChemicalID_A.CanGrow = False
            grpHeaderChemicalID_A.Height = 0
        Else
            grpHeaderChemicalID_A.CanGrow = True
        End If

        ' Runs after the test above, so a type 2 regulation using special provision A197 hides the
        ' header even when the first test let it grow.
        If txtRegType2.Value = 2 And IsSpecialProvUsed(Sys, NC(txtChemicalID2.Value), "A197") Then
            grpHeaderChemicalID_A.CanGrow = False
            grpHeaderChemicalID_A.Height = 0
        End If

        ' The limits-and-conditions text shows only for UN2910 with SHIP17321 set.
        txtLimitsAndConditions1.Visible = True
        If NOT (txtUNNum1.Value = "UN2910" And SHIP17321.Value <> 0) Then _
            txtLimitsAndConditions1.Visible = False

        'Shipping Paper Description
        txtPSName1.Visible = True
        If SHIP17321.Value <> 0 Then txtPSName1.Visible = False
        txtBoxWeight1.Visible = False
        If CC(txtUNNum1.Text) = "UN1845" Then txtBoxWeight1.Visible = True
        txtExWeight1.Visible = False

        ' The image follows txtExWeight1, which was hidden just above, so both stay hidden here.
        imgExWeight1.Visible = txtExWeight1.Visible

        txtUNNum1.Visible = True
        If UCase(txtUNNum1.Value) = "NONE" Or txtUNNum1.Value = "UN2910" Or SHIP17321.Value <> 0 Then _
            txtUNNum1.Visible = False
        ' For these two company IDs, a NONHAZ placeholder in the UN number is hidden as well.
        If Sys.objSecurity.CompanyID = "DELTA" Or Sys.objSecurity.CompanyID = "DELTAIATA" Then
            If UCase(txtUNNum1.Value) = "NONHAZ" Then txtUNNum1.Visible = False
        End If


        ' The explosive ID and its box show only when the explosive value is nonzero and the ID is
        ' not NONE.
        txtExplosiveID1.Visible = Not NC(txtExplosive1.Value) = 0 And Not UCase(CC(txtExplosiveID1.Value)) = "NONE"
        boxExplosiveID1.Visible = txtExplosiveID1.Visible

        lblORMD1.Visible = True : boxORMD1.Visible = True
        ' The ORM-D label and box survive only when the UN number is NONE and the class is ORM-D.
        If UCase(txtUNNum1.Value) <> "NONE" Or UCase(txtClass2.Value) <> "ORM-D" Then _
            lblORMD1.Visible = False : boxORMD1.Visible = False

        lblAir1.Visible = True
        ' The air label needs mode 2, 3 or 7 together with the same NONE and ORM-D pair.
        If Not ((ModeNum2.Value = 2 Or ModeNum2.Value = 3 Or ModeNum2.Value = 7) And (UCase(txtUNNum1.Value) = "NONE" And UCase(txtClass2.Value) = "ORM-D")) Then
            lblAir1.Visible = False
        End If

        lblResponsible1.Visible = True
        txtEmployeeName1.Visible = True : txtCompanyPhone1.Visible = True
        ' The responsible-person block prints only for class 6.2.
        If txtClass2.Value <> "6.2" Then
            lblResponsible1.Visible = False : txtEmployeeName1.Visible = False : txtCompanyPhone1.Visible = False
        End If

        imgUN3245.Visible = False
        If (txtUNNum2.Text = "UN3245" And txtRegType2.Value = 2) Then
            imgUN3245.Visible = True
            ' The bitmap is read whole from the reports server path into memory, and the image is
            ' built from that stream.
            imgUN3245.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\UN3245.bmp")))
        End If

        imgBlankDiamond.Visible = False : txtUNNum2.Visible = False
        ' For UN3373 the number is shown through txtUNNum2 over the blank diamond, and txtUNNum1
        ' and LTDQTY1 are hidden.
        If txtUNNum2.Text = "UN3373" Then
            imgBlankDiamond.Visible = True
            imgBlankDiamond.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\BlankDiamond.bmp")))
            txtUNNum2.Visible = True
            txtUNNum1.Visible = False : LTDQTY1.Visible = False
        End If

        ' A limited-quantity extended description under exception 173.134 hides the whole identity
        ' line, including the diamond.
        If InStr(Fields("ExtendedDesc").Value, "LTD QTY") > 0 And txtExceptions2.Text = "173.134" Then
            imgBlankDiamond.Visible = False
            txtUNNum2.Visible = False : txtUNNum1.Visible = False : LTDQTY1.Visible = False
            txtPSName1.Visible = False
        End If

        If blnUseLTDQty And (txtLTDQTY1.Text = "LTD QTY") And (txtUNNum2.Text <> "UN3373") And (txtUNNum2.Text <> "ID8000") And
           (ModeNum2.Value <> 2) And (ModeNum2.Value <> 3) And (ModeNum2.Value <> 7) And (txtRQ.Text <> "RQ") Then
            txtPSName1.Visible = False
        End If

        If txtRegType2.Value = 3 And txtLTDQTY1.Text = "LTD QTY" Then
            txtPSName1.Visible = False
        End If

        ' A marine pollutant, hazardous waste, or LTD QTY combined with RQ brings the shipping
        ' name and UN number back, undoing the hides above. Blocks further down can still hide
        ' them again.
        If NC(objRS.DefField("ShipMarine").Value) <> 0 Or NC(objRSChem.DefField("HazardousWaste").Value) <> 0 Or
           (txtLTDQTY1.Text = "LTD QTY" And txtRQ.Text = "RQ") Then
            txtPSName1.Visible = True : txtUNNum1.Visible = True
        End If

        txtNonSpillableBattery.Visible = False
        If txtUNNum2.Text = "UN2800" And NC(txtNoShippingPapers1.Value) <> 0 Then
            txtNonSpillableBattery.Visible = True
            txtPSName1.Visible = False : txtUNNum2.Visible = False : txtUNNum1.Visible = False
        End If


        ' Covers the limited-quantity case that is not UN3373 and not regulation type 4.
        ' Regulation type 1 qualifies only when blnUseLTDQty is set. Other types qualify only when
        ' shipping papers are required.
        If (txtLTDQTY1.Text = "LTD QTY" And txtUNNum2.Text <> "UN3373") And ((txtRegType2.Value <> 1 And NC(txtNoShippingPapers1.Value) = 0) Or (txtRegType2.Value = 1 And blnUseLTDQty)) And
            (txtRegType2.Value <> 4) Then
            If txtUNNum2.Text = "UN2800" Then
                txtNonSpillableBattery.Visible = True
            Else
                ' Only set to True here; nothing in this handler resets it to False.
                m_blnShowLTDQTYLabel = True
            End If
            LTDQTY1.Visible = False : txtUNNum1.Visible = False
            ' Even under limited quantity, the UN number returns for modes 2, 3 and 7, marine,
            ' ID8000, hazardous waste, or LTD QTY plus RQ on the chemical row.
            If (ModeNum1.Value = 2 Or ModeNum1.Value = 3 Or ModeNum1.Value = 7 Or
               NC(objRS.DefField("ShipMarine").Value) <> 0 Or
               txtUNNum2.Text = "ID8000" Or NC(objRSChem.DefField("HazardousWaste").Value) <> 0 Or
               (CC(objRSChem.DefField("LTDQTY").Value) = "LTD QTY" And CC(objRSChem.DefField("RQ").Value) = "RQ")) Then
                txtUNNum1.Visible = True
            End If
        End If

        txtA144.Visible = (txtHazmatID.Value = 5875)

        ' Cleared on each format so the text from the previous chemical does not carry over.
        txtLithium.Text = ""
        If NC(txtNoShippingPapers1.Value) <> 0 Then
            If objRS.DefField("RegType").Value <> 2 Or (objRS.DefField("RegType").Value = 2 And
                (objRS.DefField("Country").Value = "USA" Or objRS.DefField("CompanyCountry").Value = "USA")) Then
                If InStr("UN3090|UN3091|UN3480|UN3481", CStr(objRS.DefField("UNNum").Value)) > 0 Then
                    ' Net weight is turned into kilograms when the unit is lbs. For example, 12
                    ' lbs × 0.4536 = 5.44, which is at least 5, so UN3091 gets the text. 11 lbs
                    ' gives 4.99, so it gets none.
                    If objRS.DefField("UNNum").Value = "UN3090" Or
                        (objRS.DefField("UNNum").Value = "UN3091" And objRS.DefField("NetWeight").Value * IIf(objRS.DefField("NetWeightType").Value = "lbs", 0.4536, 1) >= 5) Then
                        If objRS.DefField("LithiumType").Value = 1 Then
                            txtLithium.Text = "LITHIUM METAL BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                        Else
                            txtLithium.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                        End If
                    ElseIf objRS.DefField("UNNum").Value = "UN3480" Or
                        (objRS.DefField("UNNum").Value = "UN3481" And objRS.DefField("NetWeight").Value * IIf(objRS.DefField("NetWeightType").Value = "lbs", 0.4536, 1) >= 5) Then
                        txtLithium.Text = "LITHIUM ION BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                    End If

                    ' For modes 1, 4, 5, 6 and 8 with LithiumSize 2, this replaces any message set
                    ' above.
                    If (ModeNum1.Value = 1 Or ModeNum1.Value = 4 Or ModeNum1.Value = 5 Or ModeNum1.Value = 6 Or ModeNum1.Value = 8) And
                      objRS.DefField("LithiumSize").Value = 2 Then
                        txtLithium.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD AIRCRAFT AND VESSEL"
                    End If
                End If
            End If
        End If

        ' Lithium battery UN numbers with the txtNoShippingPapers flag set hide the identity,
        ' explosive, ORM-D and limited-quantity controls.
        If NC(txtNoShippingPapers.Value) <> 0 And
          (txtUNNum2.Text = "UN3090" Or txtUNNum2.Text = "UN3091" Or txtUNNum2.Text = "UN3480" Or txtUNNum2.Text = "UN3481") Then
            txtUNNum1.Visible = False : txtUNNum2.Visible = False : txtExplosiveID1.Visible = False : boxExplosiveID1.Visible = False
            lblORMD1.Visible = False : boxORMD1.Visible = False : txtPSName1.Visible = False : LTDQTY1.Visible = False
        End If

        txt202.Visible = False
        ' Shown when either the bulk or the non-bulk field reads 202.
        If CC(txtBulkShip202.Text) = "202" Or CC(txtNonBulk202.Text) = "202" Then _
            txt202.Visible = True
        ' Removes this exact suffix from the printed proper shipping name.
        txtPSName1.Text = Replace(txtPSName1.Text, ", (Suspected category A infectious substance)", "")

        ' These last two blocks run at the end, so their hides win over every earlier block.
        If txtRegType2.Value = 2 And txtUNNum2.Text = "UN3245" Then
            txtPSName1.Visible = False
            txtUNNum1.Visible = False
        End If

        If txtHazmatID.Value = 6409 Then
            txtPSName1.Visible = False
            txtUNNum1.Visible = False
        End If
    End Sub

End Class
