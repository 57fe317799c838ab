' Formats the shipment group footer of a section report, deciding which hazmat label images, boxes
' and notes show for the current chemical, package or overpack. It reads the chemical's shipping
' and outer-packaging row, then the class, name and description of every chemical in the package
' or overpack, and combines these with the report's field values and the class's m_bln flags.
' Visibility is set in successive passes, and later blocks override earlier ones, mostly by hiding
' controls. Because of that, the order of the blocks decides the final result.
#Region "Usings"

Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.SectionReportModel
Imports CommonDBLayer
Imports CommonSystem.Utility

#End Region

Partial Public Class ThreeDBox
  Inherits GrapeCity.ActiveReports.SectionReport


  ''' <summary>
  ''' Each query below is built by string concatenation and run through
  ''' Sys.objCommonDB.OpenArraySet, which fills the Arrayset passed to it.
  ''' </summary>
  Private Sub grpFooterShipmentID_A_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFooterShipmentID_A.Format

    Dim objArrayset1 As Arrayset = Nothing
    Dim objArrayset2 As Arrayset = Nothing
    Dim objArrayset3 As Arrayset = Nothing
    Dim blnShipAccessValsVisibile As Boolean = False
    Dim strSQL As String

    strSQL = "SELECT ShipChemical.Shipping173_301, ShipChemical.LithiumCells, ShipChemical.LithiumBatteries, ShipChemical.Lithium1B, " & _
             "ShipChemical.NonBulk, ShipChemical.UPSName As PSName, ShipChemical.ShipNonBulk, OuterPackaging.CFRCode As OuterType, " & _
             "Shipments.RegType, Shipments.TemplateName " & _
             "FROM (((ShipChemical INNER JOIN ShipPackage ON ShipPackage.PackageID = ShipChemical.PackageID) " & _
             "INNER JOIN Shipments ON Shipments.ShipmentID = ShipChemical.ShipmentID) " & _
             "INNER JOIN OuterPackaging ON OuterPackaging.CompanyID = ShipPackage.CompanyID And " & _
             "OuterPackaging.RegType = ShipPackage.RegType And OuterPackaging.OuterPackID = ShipPackage.OuterPackID) " & _
             "WHERE ShipChemical.ChemicalID = " & NC(txtChemicalID3.Value)
    ' If the query fails or finds no row, the handler exits before any visibility is touched, so
    ' the controls keep their previous state.
    If Sys.objCommonDB.OpenArraySet(strSQL, objArrayset1) = False Or objArrayset1.IsEmptySet Then Exit Sub

    strSQL = "SELECT Class As ClassDOT, UPSName As PSName, ExtendedDesc FROM ShipChemical "
    ' A positive PackageID limits the rows to that package; otherwise every package in overpack
    ' OverPackID is read through the subquery.
    If PackageID > 0 Then
      strSQL &= "WHERE ShipChemical.PackageID = " & PackageID
    Else
      strSQL &= "WHERE ShipChemical.PackageID IN " &
                "(SELECT PackageID FROM ShipPackage WHERE OverPackID = " & OverPackID & ")"

    End If

    ' As with the first query, no chemical rows means an early exit.
    If Sys.objCommonDB.OpenArraySet(strSQL, objArrayset2) = False Or objArrayset2.IsEmptySet Then Exit Sub

    ' Special provision A197 under RegType 2 sets this flag, which later hides txt1734, txt17313,
    ' lblLabelOpposite, imgMagMaterial and the non-overpack imgCAO.
    If txtRegType.Value = 2 And IsSpecialProvUsed(Sys, NC(txtChemicalID3.Value), "A197") Then blnShipAccessValsVisibile = True

    boxBulkBox.Visible = False

    ' Issue 59043
    txt1734.Visible = Not (txtSHIP1732.Value = 0 Or txtEXPECTED2.Value <> 0 Or blnShipAccessValsVisibile)

    ' Example: txtSHIP17313 nonzero, OverPackID 0, txtEXPECTED2 0 and no A197 gives visible; any
    ' one of those failing hides it.
    txt17313.Visible = Not (txtSHIP17313.Value = 0 Or OverPackID > 0 Or txtEXPECTED2.Value <> 0 Or blnShipAccessValsVisibile)

    ' The UN image and the box outline are mutually exclusive on "DOT" in txtBulkBox.Text.
    imgUNNum.Visible = (m_blnShowUN = True And OverPackID = 0 And InStr(txtBulkBox.Text, "DOT") = 0)
    txtBulkBox.Visible = (m_blnShowSpecBox = True And OverPackID = 0)
    ' This reads the txtBulkBox visibility set on the line above, so that line must come first.
    boxBulkBox.Visible = (txtBulkBox.Visible = True And InStr(txtBulkBox.Text, "DOT") > 0)

    lblOverPacked2.Visible = (OverPackID > 0)
    boxOverPack2.Visible = lblOverPacked2.Visible
    txtOverPackID.Visible = lblOverPacked2.Visible
    lblOverPacked.Visible = (txtOverPacked.Value <> 0) And OverPackID = 0
    lblLabelOpposite.Visible = txtClass.Value = "7" And NC(txtEXPECTED2.Value) = 0 And blnShipAccessValsVisibile = False

    txtRadioActiveGrossMass.Text = "Gross Mass: " & txtGrossWeight.Value & " kg"
    ' Shown only for class "7" when the gross weight exceeds 50, so 50 stays hidden.
    txtRadioActiveGrossMass.Visible = txtClass.Value = "7" And txtGrossWeight.Value > 50

    imgMagMaterial.Visible = (m_blnShipMag And txtEXPECTED.Value = 0 And blnShipAccessValsVisibile = False)
    ' Reset to False so the loop can switch it on. The inner If stops re-testing after the first
    ' match, so any one matching chemical is enough.
    imgKeepAwayFromHeat.Visible = False

    While objArrayset2.EOF = False
      If imgKeepAwayFromHeat.Visible = False Then
        ' By De Morgan, the last clause is true only when RegType is 2 and ExtendedDesc contains
        ' "A20," or "A20 " or equals "A20". For example, "A20 A1" under RegType 2 shows the image.
        imgKeepAwayFromHeat.Visible = (objArrayset2("ClassDOT").Value = "4.1" And InStr(objArrayset2("PSName").Value, "Self-reactive") > 0) _
          Or (objArrayset2("ClassDOT").Value = "5.2" And InStr(objArrayset2("PSName").Value, "Organic peroxide") > 0) _
          Or Not ((InStr(objArrayset2("ExtendedDesc").Value, "A20,") = 0 And InStr(objArrayset2("ExtendedDesc").Value, "A20 ") = 0 _
          And objArrayset2("ExtendedDesc").Value <> "A20") Or txtRegType.Value <> 2)
      End If

      objArrayset2.MoveNext()
    End While

    ' The heat image survives only for transport modes 2, 3 and 7.
    If imgKeepAwayFromHeat.Visible = True And NC(txtModeNum2.Value) <> 2 _
    And NC(txtModeNum2.Value) <> 3 And NC(txtModeNum2.Value) <> 7 Then imgKeepAwayFromHeat.Visible = False

    ' A regulated environmental hazard always shows the image; otherwise it depends on the marine
    ' flag and a zero txtEXPECTED2.
    If IsEnvHazAndRegulated(Sys, NC(Fields("ChemicalID").Value)) = True Then
      imgEnvHaz.Visible = True
    Else
      imgEnvHaz.Visible = (m_blnShipMarine And txtEXPECTED2.Value = 0)
    End If

    imgBioHazard.Visible = m_blnBioHazardVisible
    imgLithiumBattery.Visible = m_blnLithBattLabel
    txtUNNum8.Visible = m_blnLithBattLabel
    ' The lithium UN numbers are only looked up when the lithium label is shown.
    If m_blnLithBattLabel Then txtUNNum8.Text = GetLithBattUNNums(PackageID, OverPackID)

    txtCompanyPhone2.Visible = m_blnLithBattLabel

    ' Issue 59043
    imgCAO.Visible = False
    ' For an overpack, CAO needs both the report's cargo field and the overpack's CargoShipment to
    ' be nonzero. A failed or empty query leaves it hidden.
    If OverPackID > 0 Then
      strSQL = "SELECT CargoShipment FROM ShipOverPack " &
              "WHERE OverPackID = " & OverPackID
      If Sys.objCommonDB.OpenArraySet(strSQL, objArrayset3) = True AndAlso objArrayset3.IsEmptySet = False Then
        If NC(txtCargoShipment.Value) <> 0 _
          AndAlso objArrayset3("CargoShipment").Value <> 0 Then
          imgCAO.Visible = True
        End If
      End If
    Else
      ' For a single package: RegType 1 with mode 3, or RegType 2 with air cargo, in both cases
      ' only when txtEXPECTED2 is zero and A197 is not used.
      If (((txtRegType.Value = 1) And (NC(txtModeNum2.Value) = 3)) _
        Or ((txtRegType.Value = 2) And (NC(txtAirCargo.Value) <> 0))) _
        And (NC(txtEXPECTED2.Value) = 0) _
        And blnShipAccessValsVisibile = False Then
        imgCAO.Visible = True
      End If
    End If

    txtShipmentCantExceed.Text = ""
    ' The weight limit text depends only on txtSHIP1732; whether it shows is decided on the next
    ' line, and RegType 3 or no exceptions always hides it.
    If txtSHIP1732.Value <> 0 Then
      txtShipmentCantExceed.Text = "Shipment can't exceed 64LBS or 29KG"
    Else
      txtShipmentCantExceed.Text = "Shipment can't exceed 66LBs or 30KG"
    End If
    txtShipmentCantExceed.Visible = Not ((txtShipNonBulk.Value <> 0 And txtSHIP1732.Value = 0 And txtRegType.Value = 1) Or (txtSHIP17313.Value <> False And txtRegType.Value = 1) Or txtShipExc.Value = False Or txtRegType.Value = 3)

    txtExceptionsLabel.Text = ""
    If txtRegType.Value = 1 Then
      txtExceptionsLabel.Text = "Exceptions"
    ElseIf txtRegType.Value = 2 Then
      txtExceptionsLabel.Text = "Ltd-Qty"
    End If
    ' Hidden for overpacks and whenever more than one shipment is counted.
    txtExceptionsLabel.Visible = Not (txtShipExc.Value = 0 Or OverPackID > 0 Or txtShipmentCount2.Value > 1)

    imgCryoLiquid.Visible = m_blnCryoLiquid

    txtNonBulkLabel.Text = ""
    If txtRegType.Value = 1 Then
      If txtAirCargo.Value = 0 Then
        txtNonBulkLabel.Text = "Non-Bulk"
      Else
        txtNonBulkLabel.Text = "Bulk"
      End If
    ElseIf (txtRegType.Value = 2) Then
      txtNonBulkLabel.Text = "Air Regs"
    End If
    txtNonBulkLabel.Visible = Not ((txtShipNonBulk.Value = 0 And txtAirCargo.Value = 0) Or txtSHIP1732.Value <> 0 Or txtSHIP17313.Value <> 0 Or OverPackID > 0 Or txtShipmentCount2.Value > 1)

    txtIMOInstructions.Visible = (txtRegType.Value = 3 And txtShipmentCount2.Value <= 1)

    ' Issue 76506
    txt17325.Visible = Not ((OverPackID = 0 Or txtShipmentCount2.Value > 1) Or txtRegType.Value <> 1)
    lblOverPack.Visible = txt17325.Visible

    txtExceptions.Visible = Not (txtShipExc.Value = 0 Or OverPackID > 0 Or txtShipmentCount2.Value > 1 Or txtRegType.Value = 3 Or txtRegType.Value = 4)

    txtBulkShip.Visible = Not (txtAirCargo.Value = False Or OverPackID > 0 Or txtShipmentCount2.Value > 1)
    txtNonBulk2.Visible = Not ((txtShipNonBulk.Value = 0 Or txtSHIP1732.Value <> 0 Or txtSHIP17313.Value <> 0 Or OverPackID > 0) Or txtShipmentCount2.Value > 1) And txtRegType.Value <> 3 _
      And txtRegType.Value <> 4

    ' This only ever hides txtLTDQTY; nothing here makes it visible.
    If (txtRegType2.Value = 2 And txtUNNum2.Text = "UN3373") Or (blnUseLTDQty And InStr(Fields("ExtendedDesc").Value, "LTD QTY") > 0) Then txtLTDQTY.Visible = False

    'Current circular 161 and 173 do not contain these three exemptions and no notes should be appear on hazmat shipping labels about any of them
    If (NC(txtNoShippingPapers3.Value) <> 0) And (txtUNNum2.Text = "UN3090" Or txtUNNum2.Text = "UN3091" Or txtUNNum7.Text = "UN3480" Or txtUNNum7.Text = "UN3481") Then
      ' This runs after all the earlier settings, so it overrides them for these UN numbers.
      imgUNNum.Visible = False
      txtBulkBox.Visible = False
      boxBulkBox.Visible = False
      txtExceptionsLabel.Visible = False
      lblOverPack.Visible = False
      txtNonBulkLabel.Visible = False
      txtNonBulk2.Visible = False
      txtBulkShip.Visible = False
      txtExceptions.Visible = False
      txtIMOInstructions.Visible = False
    End If

    boxEmerBox.Visible = False
    lblEmerText.Visible = False

    ' The emergency box keys on the text "202" whether or not txtNonBulk2 is visible.
    If txtNonBulk2.Text = "202" Then
      boxEmerBox.Visible = True
      lblEmerText.Visible = True
    End If

    ' This and the next three blocks only hide the UN image and bulk box, so they cannot undo one
    ' another.
    If (txtRegType.Value = 2 And txtUNNum2.Text = "UN3245") Then
      imgUNNum.Visible = False
      txtBulkBox.Visible = False
    End If

    If txtHazmatID3.Value = 6409 Then
      imgUNNum.Visible = False
      txtBulkBox.Visible = False
    End If

    If (txtRegType2.Value = 3 And txtLTDQTY1.Text = "LTD QTY") Then
      imgUNNum.Visible = False
      txtBulkBox.Visible = False
    End If

    If txtUNNum2.Text = "UN2800" And NC(txtNoShippingPapers1.Value) <> 0 Then
      imgUNNum.Visible = False
      txtBulkBox.Visible = False
    End If

    ' The label is only switched on here, never off, so its earlier state remains when no 173.301
    ' row applies.
    If txtRegType2.Value = 1 Then
      If NC(objArrayset1("Shipping173_301").Value) <> 0 Then
        lblShipping173_301.Visible = True
        If txtLTDQTY1.Text = "LTD QTY" Then
          lblShipping173_301.Text = "INSIDE CONTAINERS COMPLY WITH PRESCRIBED REGULATIONS"
        Else
          lblShipping173_301.Text = "INSIDE CONTAINERS COMPLY WITH PRESCRIBED SPECIFICATIONS"
        End If
      End If
    End If

    ' Not(X) = False equals X, so this needs RegType2 1, ShipNonBulk nonzero, NonBulk "173.158"
    ' and outer type "1H1". When it holds, it replaces any text set just above.
    If (Not (txtRegType2.Value = 1 AndAlso objArrayset1("ShipNonBulk").Value <> 0 AndAlso objArrayset1("NonBulk").Value = "173.158") = False) _
      And (objArrayset1("OuterType").Value = "1H1") Then
      lblShipping173_301.Visible = True
      lblShipping173_301.Text = "SINGLE TRIP ONLY" & vbNewLine & "MUST BE DESTROYED WHEN EMPTY"
    End If


    ' Shipment Notes (issue 75266)
    Label3.Visible = False
    TextBox1.Visible = False
    ' Notes appear only when the security flags contain "EXEL". They come from a template shipment
    ' matching the first row's RegType and TemplateName and the user's company.
    If InStr(Sys.objSecurity.Flags, "EXEL") > 0 Then
      Label3.Visible = True
      TextBox1.Visible = True
      strSQL = "SELECT ShipmentID, TemplateNotes FROM Shipments" &
               " WHERE Regtype = " & objArrayset1("RegType").Value &
               " AND Template <> 0" &
               " AND TemplateName = '" & ApConv(objArrayset1("TemplateName").Value) & "'" &
               " and CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
      Dim difAs As Arrayset = Nothing
      If Sys.objCommonDB.OpenArraySet(strSQL, difAs) Then
        If difAs.IsEmptySet = False Then
          ' TextBox1 keeps its earlier text unless the trimmed template notes are non-empty.
          If Len(Trim(difAs("TemplateNotes").Value)) > 0 Then
            TextBox1.Text = difAs("TemplateNotes").Value
          End If
        End If
      End If
    End If


  End Sub

End Class
