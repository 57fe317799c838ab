' Handlers for a wizard page that collects extra details for a hazardous chemical shipment.
' FillSubRisks fills the two subsidiary-label combos and the packing-group combo from the database
' and from values already in ValidShip.Chemical. The focus handlers copy each control's tooltip
' into lblDetailStatus. cmdNext_Click copies only the control groups that the chemical's flags
' call for back into ValidShip.Chemical, checks them, and closes the form; cmdBack_Click and
' cmdCancel_Click close it through BackOne or a confirmation instead. ValidShip, OK2Continue and
' BackOne are the state these handlers share with the rest of the form.
Option Explicit On

Partial Public Class frmShipWizChemical2
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' ValidShip.Chemical.SubRiskRadio1, SubRiskRadio2 and PKGroup are read here to restore earlier
	''' choices, so they must already hold their values when this runs. Items are appended, and
	''' nothing here clears the lists first.
	''' </summary>
	Private Sub FillSubRisks()
	    Dim LB as clsListBoxItem
	    Dim LabelSet As CommonDBLayer.Arrayset
	    Dim strSQL As String
	    
	    ' Each label combo starts with a blank entry whose Value is 0, so index 0 means "no
	    ' subsidiary risk". cmdNext_Click relies on this by accepting only SelectedIndex > 0.
	    LB = New clsListBoxItem
	    LB.Text = ""
	    LB.Value = 0
	    cboLabel1.Items.Add(LB)
	    
	    LB = New clsListBoxItem
	    LB.Text = ""
	    LB.Value = 0
	    cboLabel2.Items.Add(LB)
	    cboPG.Items.Add("I")
	    cboPG.Items.Add("II")
	    cboPG.Items.Add("III")
	    cboPG.Text = ValidShip.Chemical.PKGroup
	    
	    '7/13/02 changed a.classid from label_id to classid to eliminate duplicates
	    strSQL = "SELECT LabelID, ClassID, Class, Description " & "FROM Labels_Classes " & "WHERE RegType = " & ValidShip.Shipment.RegType & " " & "ORDER BY Class"
	    ' If the query fails or returns no rows, both label combos keep only their blank entry.
	    ' RegType is joined straight into the SQL text, and rows come back ordered by Class.
	    If Not Sys.objHazCommonDB.OpenArraySet(strSQL, LabelSet) Then
	    Else
	        If LabelSet.IsEmptySet() Then
	        Else
	            With LabelSet
	                .MoveFirst()
	                While Not .EOF
	                    ' Label IDs 16 and 19 are left out of both lists. Every other row is added
	                    ' to both combos, so the two lists stay in the same order.
	                    If (.DefField("labelid").Value <> 16) And (.DefField("labelid").Value <> 19) Then
						    LB = New clsListBoxItem
						    LB.Text = .DefField("Class").Value & ", " & .DefField("Description").Value
						    LB.Value = CLng(.DefField("ClassID").Value)
						    cboLabel1.Items.Add(LB)
						    ' Count - 1 is the index of the item just added. For example, if the
						    ' blank entry and two kept rows are present and the third kept row
						    ' matches, Count is 4 and index 3 is selected. With no match, this
						    ' code sets no selection.
						    If ValidShip.Chemical.SubRiskRadio1 = .DefField("ClassID").Value Then cboLabel1.SelectedIndex = cboLabel1.Items.Count - 1
						    LB = New clsListBoxItem
						    LB.Text = .DefField("Class").Value & ", " & .DefField("Description").Value
						    LB.Value = CLng(.DefField("ClassID").Value)
						    cboLabel2.Items.Add(LB)
						    If ValidShip.Chemical.SubRiskRadio2 = .DefField("ClassID").Value Then cboLabel2.SelectedIndex = cboLabel2.Items.Count - 1
					    End If
					    ' MoveNext is outside the label filter, so skipped rows still move the
					    ' cursor and the loop ends.
					    .MoveNext()
					End While
				    End With 'LabelSet
			    End If
	    End If
	End Sub


    Private Sub cboAuthPKGroup_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAuthPKGroup.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(cboAuthPKGroup, System.Windows.Forms.Control))
        ' Update repaints the status label before focus handling goes on, without handling other messages.
        lblDetailStatus.Update()
    End Sub
    
    Private Sub cboHazardZone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHazardZone.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(cboHazardZone, System.Windows.Forms.Control))
        lblDetailStatus.Update()
    End Sub
    
    ''' <summary>
    ''' ListIndex -1 means nothing is chosen, so no query runs. The selected entry's ItemData is the
    ''' RadioActiveID key. If the query fails or finds nothing, txtElement keeps its earlier text.
    ''' </summary>
    Private Sub cboRadioActive_Change(ByVal UniqueID As object) Handles cboRadioActive.DropDownChange
        Dim ElementSet As CommonDBLayer.Arrayset
        Dim strSQL As String

        If cboRadioActive.ListIndex >= 0 Then
            strSQL = "SELECT Element FROM RadioActive WHERE RadioActiveID = " & cboRadioActive.ItemData(cboRadioActive.ListIndex)
            If Sys.objHazCommonDB.OpenArraySet(strSQL, ElementSet) Then
                If Not ElementSet.IsEmptySet Then
                    txtElement.Text = CStr(ElementSet.DefField("Element").Value)
                End If
            End If
        End If
    End Sub
    
    Private Sub cboRadioActive_GotFocus(ByVal uniqueid As object) Handles cboRadioActive.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(cboRadioActive, System.Windows.Forms.Control))
        lblDetailStatus.Update()
    End Sub
    
    Private Sub chkNoEx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoEx.Click
        ' When the box is checked, cmdNext_Click ignores txtExplosiveID and stores an empty
        ' ExplosiveID. DoEvents handles pending messages so the enabled state repaints at once.
        txtExplosiveID.Enabled = Not chkNoEx.Checked
        System.Windows.Forms.Application.DoEvents()
    End Sub
    
    Private Sub chkNOS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNOS.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(chkNOS, System.Windows.Forms.Control))
        lblDetailStatus.Update()
    End Sub
    
    Private Sub chkRiskGroup4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRiskGroup4.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(chkRiskGroup4, System.Windows.Forms.Control))
        lblDetailStatus.Update()
    End Sub
    
    Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        ' BackOne is set to True only here. Next and Cancel close the form without changing it, so
        ' it marks the Back path.
        BackOne = True
        Me.Close()
    End Sub
    
    Private Sub cmdBack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus
        ' Buttons have no status text, so the label is cleared rather than left showing the
        ' previous control's tooltip.
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Dim Msg As String
        
        Msg = "Are you Sure You Want to Cancel This Package!"
        ' Only Yes closes the form. No leaves every field and flag as it was.
        If MsgBox(Msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Cancel Package") = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
    
    Private Sub cmdCancel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    
    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' The first true condition picks the topic, so closed-cup chemicals get "1066" even if
        ' they also need an explosive number. The kit UN numbers and class 7 share "1069", and an
        ' empty topic is passed when nothing matches.
        If ValidShip.Chemical.GetClosedCup() Then
            ShowHelp(Me, ToolTip1, "1066", False, False)
        ElseIf ValidShip.Chemical.ExplosiveNumRequired() Then
            ShowHelp(Me, ToolTip1, "1067", False, False)
        ElseIf ValidShip.Chemical.InhaleHazard Or ValidShip.Chemical.GetAuth() Then
            ShowHelp(Me, ToolTip1, "1068", False, False)
        ElseIf ValidShip.Chemical.UNNum = "UN3269" Or ValidShip.Chemical.UNNum = "UN3527" Or ValidShip.Chemical.UNNum = "UN3316" Then
            ShowHelp(Me, ToolTip1, "1069", False, False)
        ElseIf ValidShip.Chemical.ClassDOT = "7" Then
            ShowHelp(Me, ToolTip1, "1069", False, False)
        Else
            ShowHelp(Me, ToolTip1, "", False, False)
        End If
    End Sub
    
    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Each failed check sets OK2Continue to False and exits before Close, leaving the form
        ' open. Values copied into ValidShip.Chemical before the failing check stay written.
        OK2Continue = True
        
        If ValidShip.Chemical.InhaleHazard Then
            ' This check blocks only RegType 1 shipments of NA1911 or UN1828 whose hazard-zone
            ' selection is past the first entry. Index 0 passes.
            If ValidShip.Shipment.RegType = 1 And (ValidShip.Chemical.UNNum = "NA1911" Or ValidShip.Chemical.UNNum = "UN1828") _
                And cboHazardZone.SelectedIndex > 0 Then
                MsgBox("Per Special Provision 5, since this material meets the definition for a " & "material poisonous by inhalation, a shipping name must be selected which identifies the " & "inhalation hazard, in Division 2.3 or Division 6.1, as appropriate.")
                OK2Continue = False
                Exit Sub
            End If
            ' The zone is cleared first, so a combo with no selection stores an empty string
            ' instead of a stale value.
            ValidShip.Chemical.HazardZone = ""
            If cboHazardZone.SelectedIndex >= 0 Then ValidShip.Chemical.HazardZone = cboHazardZone.Text
        End If
        
        If ValidShip.Chemical.ClassDOT = "7" Then
            ' RadioActiveID changes only when an entry is selected. Otherwise the earlier ID is
            ' kept.
            If cboRadioActive.ListIndex > -1 Then ValidShip.Chemical.RadioActiveID = cboRadioActive.ItemData(cboRadioActive.ListIndex)
            ValidShip.Chemical.RadioFormType = CStr(IIf(optSpecial.Checked, "S", "N"))
            ValidShip.Chemical.Transport = txtTransport.Value
            ValidShip.Chemical.SRL = txtSRL.Value
            ValidShip.Chemical.RadioQty = txtRadioQty.Value
            ValidShip.Chemical.RadioDesc = txtRadioDesc.Text
            ValidShip.Chemical.RadioAddElement = txtRadioAddElement.Text
            ValidShip.Chemical.Dimensions = txtDimensions.Text
            ValidShip.Chemical.Auth = txtAuth2.Text
            ValidShip.Chemical.RadioPyrophoric = chkPyrophoric.Checked
            ValidShip.Chemical.RadioCSI = CInt(txtCSI.Value)
            ' Subrisks reset to 0 and take the item Value only past the blank entry. Selecting the
            ' blank entry and selecting nothing both store 0.
            ValidShip.Chemical.SubRiskRadio1 = 0
            If cboLabel1.SelectedIndex > 0 Then ValidShip.Chemical.SubRiskRadio1 = cboLabel1.SelectedItem.Value
            ValidShip.Chemical.SubRiskRadio2 = 0
            If cboLabel2.SelectedIndex > 0 Then ValidShip.Chemical.SubRiskRadio2 = cboLabel2.SelectedItem.value
            ' A blank packing-group combo leaves the stored PKGroup unchanged.
            If Len(Trim(cboPG.Text)) > 0 Then ValidShip.Chemical.PKGroup = cboPG.Text
            ' SelectedIndex is cast directly to RadioTypeType, so the combo's item order must
            ' match the enum's values.
            ValidShip.Chemical.RadioType = CType(cboRadioType.SelectedIndex, clsChemical.RadioTypeType)
            ' RadioQty was set a few lines above, so the saved copy matches the value just
            ' entered.
            ValidShip.Chemical.RadioQtySave = ValidShip.Chemical.RadioQty
            ValidShip.Chemical.RadioQtyUnitsSave = cboRadioType.Text
            If cboPhysicalForm.SelectedIndex > 0 Then ValidShip.Chemical.RadioPhysicalForm = CStr(cboPhysicalForm.SelectedItem)
            ValidShip.Chemical.RadioPhysicalAmount = txtPhysicalFormAmount.Value
        End If
        
        If ValidShip.Chemical.ExplosiveNumRequired() Then      '9/31/04 take away from Non-Haz & Radio
            If chkNoEx.Checked Then
                ValidShip.Chemical.ExplosiveID = ""
                ValidShip.Chemical.NoExplosiveReq = True
            Else
                ValidShip.Chemical.ExplosiveID = txtExplosiveID.Text
                ValidShip.Chemical.NoExplosiveReq = False
            End If
            ' Subsidiary1 is replaced from the combo only while it still holds "1".
            If ValidShip.Chemical.Subsidiary1 = "1" Then ValidShip.Chemical.Subsidiary1 = cboSubsidiary.Text
        End If
        If ValidShip.Chemical.UNNum = "UN3316" Then '10/14/04
            If ValidShip.Chemical.UNNum = "UN3316" Then
                ' The fourth option stores an empty packing group. If no option is checked,
                ' PKGroup keeps whatever earlier steps set, and the GetAuth block below can still
                ' overwrite it.
                If _optPKGroup_0.Checked Then
                    ValidShip.Chemical.PKGroup = "I"
                ElseIf _optPKGroup_1.Checked Then
                    ValidShip.Chemical.PKGroup = "II"
                ElseIf _optPKGroup_2.Checked Then
                    ValidShip.Chemical.PKGroup = "III"
                ElseIf _optPKGroup_3.Checked Then
                    ValidShip.Chemical.PKGroup = ""
                End If
            End If
        End If
        
        If (ValidShip.Chemical.UNNum = "UN3499" Or ValidShip.Chemical.UNNum = "UN3508") Then
            ValidShip.Chemical.CapacitorWattHours = txtCapacitorWattHours.Value    '10/29/04
        End If
        ' These three UN numbers share the kit fields: activator, total hazmat, base weight,
        ' per-kit quantity and inner quantity.
        If ValidShip.Chemical.UNNum = "UN3269" Or ValidShip.Chemical.UNNum = "UN3527" Or ValidShip.Chemical.UNNum = "UN3316" Then    '1/12/05 added UN3316
            ValidShip.Chemical.ActivatorWeight = txtActivator.Value
            ValidShip.Chemical.TotalHazmat = txtTotalHazmat.Value
            ValidShip.Chemical.BaseWeight = txtBase.Value
            ' If neither organic option is checked, OrganicType keeps its earlier value.
            If optDEF.Checked Then
                ValidShip.Chemical.OrganicType = clsChemical.OrganicTypeType.DEF
            ElseIf optBC.Checked Then
                ValidShip.Chemical.OrganicType = clsChemical.OrganicTypeType.BC
            End If
            ' The activator type falls back to "S" whenever neither liquid nor none is checked.
            If optLiquid.Checked Then
                ValidShip.Chemical.ActivatorType = "L"
            ElseIf optNone.Checked Then
                ValidShip.Chemical.ActivatorType = "N"
            Else
                ValidShip.Chemical.ActivatorType = "S"
            End If
            ValidShip.Chemical.Qty = txtTotHazmatPerKit.Value
            ValidShip.Chemical.InnerQty = txtInnerQty.Value
        End If
        
        If ValidShip.Chemical.DisplayRQ() Then
            If ValidShip.Chemical.DisplayRQ() Then
                ' NOS and HazardousSubstance both take the same checkbox.
                ValidShip.Chemical.NOS = chkNOS.Checked
                ValidShip.Chemical.HazardousSubstance = chkNOS.Checked
            End If
        End If
        If ValidShip.Chemical.GetAuth() Then
            ' The entry "None" is stored as an empty packing group. This runs after the class 7
            ' and UN3316 steps, so its value wins when several apply.
            If cboAuthPKGroup.Text = "None" Then
                ValidShip.Chemical.PKGroup = ""
            Else
                ValidShip.Chemical.PKGroup = cboAuthPKGroup.Text
            End If
            
            ' ClassDOT and Auth are overwritten here after the class 7 branch has already run. The
            ' Auth value from txtAuth2 is replaced when both branches apply.
            ValidShip.Chemical.ClassDOT = txtAuthClass.Text
            ValidShip.Chemical.Auth = txtAuth.Text
          	' RegType 3 and 4 skip the cargo fields. Otherwise the cargo option stores
          	' txtAuthCargo as AirCargo with ShipBulk set, and the other choice stores it as
          	' NonBulk with ShipNonBulk set.
          	If (ValidShip.Shipment.RegType <> 3) And (ValidShip.Shipment.RegType <> 4) Then
				If optCargo.Checked Then
					ValidShip.Chemical.AirCargo = txtAuthCargo.Text
					ValidShip.Chemical.ShipBulk = True
					ValidShip.Chemical.ShipNonBulk = False
				Else
					ValidShip.Chemical.NonBulk = txtAuthCargo.Text
					ValidShip.Chemical.ShipNonBulk = True
					ValidShip.Chemical.ShipBulk = False
				End If
			End If
        End If
        
        If ValidShip.Chemical.GetConcentration() Then
            ValidShip.Chemical.Concentration = txtConcentration.Text
        End If
        
        If ValidShip.Chemical.DeltaVariation Then
            ValidShip.Chemical.OK2ShipDelta = chkOK2Ship.Checked
        End If
        
        If ValidShip.Chemical.GetRiskGroup4 Then
            ValidShip.Chemical.RiskGroup4 = chkRiskGroup4.Checked
        End If
        
        If ValidShip.Chemical.GetClosedCup Then
            ValidShip.Chemical.FlashPoint = txtFlashPoint.Value
        End If
        
        If ValidShip.Chemical.ShowInHalationToxicity Then
            ' If neither vapour nor mist is checked, none is stored.
            If optVapour.Checked Then
                ValidShip.Chemical.InhalationToxicity = clsChemical.InhalationToxicityTypeType.Vapour
            ElseIf optMist.Checked Then
                ValidShip.Chemical.InhalationToxicity = clsChemical.InhalationToxicityTypeType.Mist
            Else
                ValidShip.Chemical.InhalationToxicity = clsChemical.InhalationToxicityTypeType.None
            End If
        End If
        
        If ValidShip.Chemical.ERAPRequired Then     '04/15/05
            ' The ERAP values are stored before they are checked, so they persist even when a
            ' check stops the step.
            ValidShip.Chemical.ERAPTruckWeight = txtERAPTruckWeight.Value
            ValidShip.Chemical.ERAPNumber = txtERAPNumber.text
            ValidShip.Chemical.ERAPNotRequired = chkERAPNotRequired.Checked
            '1/27/05
            If txtERAPTruckWeight.Value <= 0 Then
                MsgBox("A Truck Weight is required!", , "Haz-Shipper")
                OK2Continue = False
                Exit Sub
            End If
            ' An ERAP number is demanded only when the weight is over ERAPLimit, the number is
            ' blank, and the not-required box is unchecked. For example, with a limit of 1000 and
            ' a weight of 1200, a blank number blocks the step until a number is entered or the
            ' box is ticked. The hidden ERAP controls are shown so the user can do either.
            If ValidShip.Chemical.ERAPTruckWeight > ValidShip.Chemical.ERAPLimit Then
                If Len(Trim(ValidShip.Chemical.ERAPNumber)) = 0 Then
                    If Not ValidShip.Chemical.ERAPNotRequired Then
                        MsgBox("You are over the ERAP Limit.  An ERAP Number is Required!", , "Haz-Shipper")
                        lblERAPNumber.Visible = True
                        txtERAPNumber.Visible = True
                        chkERAPNotRequired.Visible = True
                        OK2Continue = False
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' Close is reached only when every check above has passed, with OK2Continue still True.
        Me.Close()
    End Sub
    
    Private Sub cmdNext_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    
    
End Class
