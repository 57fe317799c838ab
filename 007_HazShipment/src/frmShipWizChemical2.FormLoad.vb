' Fills the chemical-details step of the shipment wizard from ValidShip.Shipment and
' ValidShip.Chemical when the form loads, showing only the panels this chemical needs. Each
' optional panel is checked in a fixed order and placed at a running vertical position, TopPos, so
' the shown panels stack one under another. The hazard-zone, nuclide and explosive-subclass pick
' lists are read from the database through Sys.objCommonDB and Sys.objHazCommonDB before their
' stored values are selected. Apart from defaulting an empty hazard zone, loading only copies
' ValidShip values into the controls. The focus handlers put each input's tooltip into
' lblDetailStatus as a help line.
Partial Class frmShipWizChemical2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Panels are tested in this order: inhalation zone, radioactive, explosive ID, packing group,
    ''' capacitor, activator, NOS, authority, concentration, flash point, risk group 4, inhalation
    ''' toxicity, ERAP and delta variation. Moving an If block changes where its panel appears,
    ''' because each block places its panel at TopPos and then advances TopPos past it.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objDetail As CommonDBLayer.Arrayset
        Dim objRadioActive As CommonDBLayer.Arrayset
        Dim objSubsidiary As CommonDBLayer.Arrayset
        Dim strSQL As String
        Dim TopPos As Long
        Dim j As Integer

        ' The recordsets start as Nothing, so a branch that does not run leaves its recordset
        ' unopened.
        objDetail = Nothing
        objRadioActive = Nothing
        objSubsidiary = Nothing

        ' The continue flag is cleared on every load, so the form starts out not cleared to
        ' continue.
        OK2Continue = False

        ' The registration description is appended in parentheses. A title "T" with description
        ' "D" becomes "T (D)".
        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"
        lblUNNum.Text = ValidShip.Chemical.UNNum
        lblMaterial.Text = ValidShip.Chemical.Material
        ' The class label shows whatever BuildClass makes from the DOT class and both subsidiary
        ' classes.
        lblClass.Text = BuildClass(ValidShip.Chemical.ClassDOT, ValidShip.Chemical.Subsidiary1, ValidShip.Chemical.Subsidiary2)
        lblPkGroup.Text = ValidShip.Chemical.PKGroup
        lblModeDesc.Text = ValidShip.Shipment.ModeDesc
        lblCustomerID.Text = ValidShip.Shipment.CustomerID

        ' TopPos is where the next shown panel goes. For example, an inhalation panel 40 high puts
        ' the next shown panel at 64 + 40 = 104. A panel whose condition fails takes no space.
        TopPos = 64
        If ValidShip.Chemical.InhaleHazard Then
            ' An empty stored zone defaults to "Zone A" before the list is filled. The text check
            ' below applies the zone only when that text is among the items.
            If Len(Trim$(ValidShip.Chemical.HazardZone)) = 0 Then ValidShip.Chemical.HazardZone = "Zone A"
            pnlInhallation.Visible = True
            ' Every shown panel follows the same two steps: its Top is set to TopPos, and then
            ' TopPos moves to its bottom edge.
            pnlInhallation.Top = TopPos
            TopPos = pnlInhallation.Top + pnlInhallation.Height

            ' Zones come from the common database, not the hazmat database that the nuclide and
            ' subclass queries use.
            strSQL = "SELECT HazardZone FROM HazardZones ORDER BY HazardZone"
            If Sys.objCommonDB.OpenArraySet(strSQL, objDetail) Then
                ' If the query fails or returns no rows, the zone combo stays empty and no
                ' selection is made.
                If Not objDetail.IsEmptySet Then
                    objDetail.MoveFirst()
                    Do While Not objDetail.EOF
                        Me.cboHazardZone.Items.Add(objDetail.DefField("HazardZone").Value)
                        objDetail.MoveNext()
                    Loop

                    ' "Inhalation Hazard" is added after the table rows, so it is always the last
                    ' item. Index 0, the first zone in sorted order, is selected before the stored
                    ' zone text is applied.
                    Me.cboHazardZone.Items.Add("Inhalation Hazard")
                    cboHazardZone.SelectedIndex = 0
                    If Len(Trim$(ValidShip.Chemical.HazardZone)) > 0 Then
                        Me.cboHazardZone.Text = ValidShip.Chemical.HazardZone
                    End If
                End If
            End If
        End If

        ' Only the exact class string "7" shows the radioactive panel.
        If ValidShip.Chemical.ClassDOT = "7" Then
            pnlRadioActive.Visible = True
            pnlRadioActive.Top = TopPos
            TopPos = pnlRadioActive.Top + pnlRadioActive.Height

            With cboRadioActive
                .Clear()
                ' RegType 1 gets six columns that add the Ci limits; any other type gets four
                ' TBq-only columns. The widths fit the lists: four columns are 67+167+67+67 = 368
                ' inside 400, and six are 368+67+67 = 502 inside 517.
                If ValidShip.Shipment.RegType = 1 Then
                    .Cols = 6
                    .ListBoxWidth = 517
                    .ColDelim = "|"
                    .ColWidth(4) = 67
                    .ColAlignment(4) = CyleNix.ctlComboBox.ColAlignType.CenterAlign
                    .ColWidth(5) = 67
                    .ColAlignment(5) = CyleNix.ctlComboBox.ColAlignType.CenterAlign
                Else
                    .Cols = 4
                    .ListBoxWidth = 400
                    .ColDelim = "|"
                End If
                .ColWidth(0) = 67
                .ColAlignment(0) = CyleNix.ctlComboBox.ColAlignType.CenterAlign
                .ColWidth(1) = 167
                .ColAlignment(1) = CyleNix.ctlComboBox.ColAlignType.CenterAlign
                .ColWidth(2) = 67
                .ColAlignment(2) = CyleNix.ctlComboBox.ColAlignType.CenterAlign
                .ColWidth(3) = 67
                .ColAlignment(3) = CyleNix.ctlComboBox.ColAlignType.CenterAlign
                If ValidShip.Shipment.RegType = 1 Then
                    ' The header uses the same "|" delimiter as the rows, and it has one field per
                    ' column for each RegType.
                    .HeaderText = "Nuclide|Element|A1 Limit:TBq|A2 Limit:TBq|A1 Limit:Ci|A2 Limit:Ci"
                Else
                    .HeaderText = "Nuclide|Element|A1 Limit:TBq|A2 Limit:TBq"
                End If
            End With

            'Fixed the value but now allows for non-standard values to be added.
            strSQL = "SELECT * FROM RadioActive ORDER BY Nuclide"
            If Sys.objHazCommonDB.OpenArraySet(strSQL, objRadioActive) Then
                If Not objRadioActive.IsEmptySet Then
                    objRadioActive.MoveFirst()
                    Do While Not objRadioActive.EOF
                        If ValidShip.Shipment.RegType = 1 Then
                            ' Each row is built as "|"-separated fields in header order. The TBq
                            ' limits are formatted with "0.#######", which allows up to seven
                            ' decimals and drops trailing zeros: 0.5 shows as "0.5", and
                            ' 0.00012345678 rounds to "0.0001235". The Ci limits are appended
                            ' unformatted.
                            Me.cboRadioActive.AddItem(objRadioActive.DefField("Nuclide").Value & "|" & objRadioActive.DefField("Element").Value & "|" & Format(objRadioActive.DefField("T1Value").Value, "0.#######") & "|" & Format(objRadioActive.DefField("T2Value").Value, "0.#######") & "|" & objRadioActive.DefField("A1Value").Value & "|" & objRadioActive.DefField("A2Value").Value)
                        Else
                            Me.cboRadioActive.AddItem(objRadioActive.DefField("Nuclide").Value & "|" & objRadioActive.DefField("Element").Value & "|" & Format(objRadioActive.DefField("T1Value").Value, "0.#######") & "|" & Format(objRadioActive.DefField("T2Value").Value, "0.#######"))
                        End If
                        ' ItemData of the row just added (ListCount - 1) holds the RadioActiveID.
                        ' The row's text is display only, and the ID is the key.
                        Me.cboRadioActive.ItemData(Me.cboRadioActive.ListCount - 1) = objRadioActive.DefField("RadioActiveID").Value
                        ' The stored nuclide is selected while its row is added. An ID of 0 or
                        ' less selects nothing. If several rows carry the same ID, the last one
                        ' stays selected.
                        If ValidShip.Chemical.RadioActiveID > 0 And objRadioActive.DefField("RadioActiveID").Value = ValidShip.Chemical.RadioActiveID Then
                            Me.cboRadioActive.ListIndex = Me.cboRadioActive.ListCount - 1
                        End If
                        objRadioActive.MoveNext()
                    Loop
                End If
            End If

            ' Column 0, the Nuclide field, is set as the combo's value column.
            cboRadioActive.ValueCol = 0

            ' Only "S" changes the form options. Any other stored value leaves optNormal and
            ' optSpecial as they were designed.
            If ValidShip.Chemical.RadioFormType = "S" Then
                Me.optSpecial.Checked = True
                Me.optNormal.Checked = False
            End If
            Me.txtTransport.Value = ValidShip.Chemical.Transport
            Me.txtSRL.Value = ValidShip.Chemical.SRL
            Me.txtRadioQty.Value = ValidShip.Chemical.RadioQtySave
            Me.txtRadioDesc.Text = ValidShip.Chemical.RadioDesc
            Me.txtRadioAddElement.Text = ValidShip.Chemical.RadioAddElement
            Me.txtCSI.Value = ValidShip.Chemical.RadioCSI

            ' The order of this list matters. The matching loop below selects by position, and the
            ' fallback picks index 0, "TBq".
            cboRadioType.Items.Add("TBq")
            cboRadioType.Items.Add("GBq")
            cboRadioType.Items.Add("MBq")
            cboRadioType.Items.Add("kBq")
            cboRadioType.Items.Add("Bq")
            cboRadioType.Items.Add("Ci")
            cboRadioType.Items.Add("mCi")

            ' The stored unit is compared with each item. For example, "Ci" selects index 5. An
            ' unmatched unit leaves the index at -1 until the fallback below.
            For j = 0 To cboRadioType.Items.Count - 1
                If cboRadioType.Items.Item(j) = ValidShip.Chemical.RadioQtyUnitsSave Then cboRadioType.SelectedIndex = j
            Next

            If cboRadioType.SelectedIndex < 0 Then cboRadioType.SelectedIndex = 0
            txtDimensions.Text = ValidShip.Chemical.Dimensions

            txtAuth2.Text = ValidShip.Chemical.Auth

            ' The pyrophoric box appears only for UN2915. For every other UN number it stays
            ' hidden and its stored value is not loaded.
            chkPyrophoric.Visible = (ValidShip.Chemical.UNNum = "UN2915")
            If chkPyrophoric.Visible Then
                chkPyrophoric.Checked = ValidShip.Chemical.RadioPyrophoric
            End If

            ' FillSubRisks is called after the radioactive inputs have their values and before the
            ' physical-form list is built.
            FillSubRisks()

            ' Items.Clear resets the selection to -1. A stored value other than exactly "Liquid"
            ' or "Solid" therefore leaves nothing selected, not even the blank first item.
            Me.cboPhysicalForm.Items.Clear()
            Me.cboPhysicalForm.Items.Add("")
            Me.cboPhysicalForm.Items.Add("Liquid")
            Me.cboPhysicalForm.Items.Add("Solid")
            If ValidShip.Chemical.RadioPhysicalForm = "Liquid" Then
                Me.cboPhysicalForm.SelectedIndex = 1
            End If
            If ValidShip.Chemical.RadioPhysicalForm = "Solid" Then
                Me.cboPhysicalForm.SelectedIndex = 2
            End If
            Me.txtPhysicalFormAmount.Text = ValidShip.Chemical.RadioPhysicalAmount
        End If

        If ValidShip.Chemical.ExplosiveNumRequired Then
            pnlExplosiveID.Visible = True
            pnlExplosiveID.Top = TopPos
            TopPos = pnlExplosiveID.Top + pnlExplosiveID.Height
            txtExplosiveID.Text = ValidShip.Chemical.ExplosiveID
            chkNoEx.Checked = ValidShip.Chemical.NoExplosiveReq

            ' The label text changes only when additional exemptions apply and the chemical is not
            ' itself an explosive.
            If ValidShip.Chemical.AddExemptions And Not ValidShip.Chemical.Explosive Then
                _lblLabel_11.Text = "Additional Exemptions"
            End If
            ' By default the subclass row is hidden and the panel is 53 high. The row is shown,
            ' and the panel made 81 high, only when the first subsidiary class is "1".
            _lblLabel_30.Visible = False
            cboSubsidiary.Visible = False
            pnlExplosiveID.Height = 53
            If ValidShip.Chemical.Subsidiary1 = "1" Then
                _lblLabel_30.Visible = True
                cboSubsidiary.Visible = True
                Me.cboSubsidiary.Items.Clear()
                ' The query lists each distinct class that starts with "1" and has more
                ' characters, since plain "1" is excluded, using the database-specific wildcard
                ' from Sys.DBWildChar. GROUP BY removes duplicates, and the result is sorted.
                strSQL = "SELECT Class As ClassDOT FROM Hazmat WHERE Class Like '1" & Sys.DBWildChar & "'  AND CLass <> '1' GROUP BY Class ORDER BY Class"
                If Sys.objHazCommonDB.OpenArraySet(strSQL, objSubsidiary) Then
                    If Not objSubsidiary.IsEmptySet Then
                        Do While Not objSubsidiary.EOF
                            Me.cboSubsidiary.Items.Add(objSubsidiary.DefField("ClassDOT").Value)
                            objSubsidiary.MoveNext()
                        Loop
                    End If
                End If
                ' The first subclass in sorted order is preselected. No stored subclass is
                ' restored here.
                Me.cboSubsidiary.SelectedIndex = 0
                pnlExplosiveID.Height = 81
            End If
        End If

        ' For UN3316 the packing group is edited with radio buttons. "I", "II" and "III" map to
        ' options 0 to 2, and an empty group maps to option 3. Any other value leaves all four
        ' options as designed.
        If ValidShip.Chemical.UNNum = "UN3316" Then
            pnlPKGroup.Visible = True
            pnlPKGroup.Top = TopPos
            TopPos = pnlPKGroup.Top + pnlPKGroup.Height

            Select Case ValidShip.Chemical.PKGroup
                Case "I"
                    _optPKGroup_0.Checked = True
                    _optPKGroup_1.Checked = False
                    _optPKGroup_2.Checked = False
                    _optPKGroup_3.Checked = False

                Case "II"
                    _optPKGroup_0.Checked = False
                    _optPKGroup_1.Checked = True
                    _optPKGroup_2.Checked = False
                    _optPKGroup_3.Checked = False

                Case "III"
                    _optPKGroup_0.Checked = False
                    _optPKGroup_1.Checked = False
                    _optPKGroup_2.Checked = True
                    _optPKGroup_3.Checked = False

                Case ""
                    _optPKGroup_0.Checked = False
                    _optPKGroup_1.Checked = False
                    _optPKGroup_2.Checked = False
                    _optPKGroup_3.Checked = True

            End Select
        End If

        If ValidShip.Chemical.UNNum = "UN3499" Or ValidShip.Chemical.UNNum = "UN3508" Then
            pnlCapacitor.Visible = True
            pnlCapacitor.Top = TopPos
            TopPos = pnlCapacitor.Top + pnlCapacitor.Height
            txtCapacitorWattHours.Value = ValidShip.Chemical.CapacitorWattHours
        End If

        ' UN3316 appears here and in the packing-group block above, so it shows both panels, in
        ' that order.
        If ValidShip.Chemical.UNNum = "UN3269" Or ValidShip.Chemical.UNNum = "UN3527" Or ValidShip.Chemical.UNNum = "UN3316" Then
            pnlActivator.Visible = True
            pnlActivator.Top = TopPos
            TopPos = pnlActivator.Top + pnlActivator.Height

            pnlActivator.Visible = True
            txtActivator.Value = ValidShip.Chemical.ActivatorWeight
            txtTotalHazmat.Value = ValidShip.Chemical.TotalHazmat
            txtBase.Value = ValidShip.Chemical.BaseWeight

            ' All three activator options are cleared first, so only the option chosen below ends
            ' up checked.
            optLiquid.Checked = False
            optSolid.Checked = False
            optNone.Checked = False

            ' Only the BC organic type checks optBC. Every other type, including an unset one,
            ' checks optDEF.
            Select Case ValidShip.Chemical.OrganicType
                Case clsChemical.OrganicTypeType.BC
                    Me.optBC.Checked = True
                Case Else

                    Me.optDEF.Checked = True
            End Select

            ' "S" means solid and "N" means none. Any other value, including empty, checks Liquid.
            Select Case ValidShip.Chemical.ActivatorType
                Case "S"
                    optSolid.Checked = True
                Case "N"
                    optNone.Checked = True
                Case Else
                    optLiquid.Checked = True
            End Select

            ' The None activator option and the total-hazmat inputs are shown only for UN3316.
            optNone.Visible = (ValidShip.Chemical.UNNum = "UN3316")
            _lblLabel_31.Visible = (ValidShip.Chemical.UNNum = "UN3316")
            txtTotalHazmat.Visible = (ValidShip.Chemical.UNNum = "UN3316")
            lblShippingUnits2.Visible = (ValidShip.Chemical.UNNum = "UN3316")

            '(Code added to handle UN3269)
            _lblLabel_28.Visible = (ValidShip.Chemical.UNNum = "UN3269" Or ValidShip.Chemical.UNNum = "UN3527")
            ' The base-material row shows a Class 3 label and litres for UN3269, and a Class 4.1
            ' label and kilograms for UN3527.
            If ValidShip.Chemical.UNNum = "UN3269" Then
                _lblLabel_28.Text = "Base Material Class 3"
                Label1.Text = "L"
            ElseIf ValidShip.Chemical.UNNum = "UN3527" Then
                _lblLabel_28.Text = "Base Material Class 4.1"
                Label1.Text = "kg"
            End If

            txtBase.Visible = (ValidShip.Chemical.UNNum = "UN3269" Or ValidShip.Chemical.UNNum = "UN3527")
            Label1.Visible = (ValidShip.Chemical.UNNum = "UN3269" Or ValidShip.Chemical.UNNum = "UN3527")

            ' The per-kit total comes from the chemical's Qty, and the inner quantity from
            ' InnerQty.
            txtTotHazmatPerKit.Value = ValidShip.Chemical.Qty
            txtInnerQty.Value = ValidShip.Chemical.InnerQty
        End If

        If ValidShip.Chemical.DisplayRQ() Then
            ' For CFR NOS samples the checkbox shows the hazardous-substance flag instead of the
            ' NOS flag.
            If (ValidShip.Chemical.IsCFRNOSSample()) Then
                Me.chkNOS.Checked = ValidShip.Chemical.HazardousSubstance
            Else
                Me.chkNOS.Checked = ValidShip.Chemical.NOS
            End If
            pnlNOS.Visible = True
            pnlNOS.Top = TopPos
            TopPos = pnlNOS.Top + pnlNOS.Height
        End If

        If ValidShip.Chemical.GetAuth Then
            ' The passenger-aircraft warning applies only to RegType 2 with special provision A1.
            ' A1 is matched when it is followed by a comma or is the whole value. For example,
            ' "A1,A2" matches, but "A10" does not.
            If (ValidShip.Shipment.RegType = 2 And (InStr(ValidShip.Chemical.Special, "A1,") > 0 Or ValidShip.Chemical.Special = "A1")) Then
                _lblLabel_14.Text = "This material is forbidden by PASSENGER aircraft unless you have a letter of competent Authority or requires additional Information.  If shipping by cargo aircraft then press the ""Next >>"" button."
            End If

            pnlAuth.Visible = True
            pnlAuth.Top = TopPos
            TopPos = pnlAuth.Top + pnlAuth.Height

            cboAuthPKGroup.Items.Clear()
            cboAuthPKGroup.Items.Add("None")

            If Microsoft.VisualBasic.Left(ValidShip.Chemical.ClassDOT, 1) <> "2" Then
                cboAuthPKGroup.Items.Add("I")
                cboAuthPKGroup.Items.Add("II")
                cboAuthPKGroup.Items.Add("III")
                cboAuthPKGroup.Text = IIf(Len(ValidShip.Chemical.PKGroup) > 0, ValidShip.Chemical.PKGroup, "I")
                If Len(ValidShip.Chemical.PKGroup) = 0 And ValidShip.Shipment.RegType = 1 Then cboAuthPKGroup.Text = "None"
            Else
                cboAuthPKGroup.Text = "None"
            End If

            txtAuthClass.Text = ValidShip.Chemical.ClassDOT
            ' Only RegType 1 with non-bulk shipping shows the non-bulk quantity. Every other case
            ' shows the air-cargo quantity.
            If (ValidShip.Shipment.RegType = 1) Then
                If (ValidShip.Chemical.ShipNonBulk) Then
                    txtAuthCargo.Text = ValidShip.Chemical.NonBulk
                Else
                    txtAuthCargo.Text = ValidShip.Chemical.AirCargo
                End If
            Else
                txtAuthCargo.Text = ValidShip.Chemical.AirCargo
            End If

            txtAuth.Text = ValidShip.Chemical.Auth

            ' RegType 1 reuses the passenger and cargo options as Non-Bulk and Bulk.
            If (ValidShip.Shipment.RegType = 1) Then
                Me.optPassenger.Text = "Non-Bulk"
                optCargo.Text = "Bulk"
            End If

            ' RegType 3 and 4 hide the cargo row. Label 16 and txtAuth are moved up into that
            ' row's place, so no gap is left.
            If ValidShip.Shipment.RegType = 3 Or ValidShip.Shipment.RegType = 4 Then
                txtAuthCargo.Visible = False
                optPassenger.Visible = False
                optCargo.Visible = False

                _lblLabel_15.Visible = False
                _lblLabel_16.Top = _lblLabel_15.Top
                txtAuth.Top = txtAuthCargo.Top
            End If
            ' Special provisions A109 and A2 hide the passenger option, using the same
            ' comma-or-whole-value match as A1. The ShipNonBulk block runs after this and sets
            ' both options again, so the final checked option always follows ShipNonBulk.
            If (InStr(ValidShip.Chemical.Special, "A109,") > 0 Or ValidShip.Chemical.Special = "A109" Or InStr(ValidShip.Chemical.Special, "A2,") > 0 Or ValidShip.Chemical.Special = "A2") Then
                optPassenger.Visible = False
                optCargo.Checked = True
            End If

            If ValidShip.Chemical.ShipNonBulk Then
                optPassenger.Checked = True
                optCargo.Checked = False
            Else
                optCargo.Checked = True
                optPassenger.Checked = False
            End If
        End If

        If ValidShip.Chemical.GetConcentration Then
            pnlFedEx.Visible = True
            pnlFedEx.Top = TopPos
            TopPos = pnlFedEx.Top + pnlFedEx.Height
            txtConcentration.Text = ValidShip.Chemical.Concentration
        End If

        If ValidShip.Chemical.GetClosedCup Then
            pnlIMOFlash.Visible = True
            pnlIMOFlash.Top = TopPos
            TopPos = pnlIMOFlash.Top + pnlIMOFlash.Height
            txtFlashPoint.Value = ValidShip.Chemical.FlashPoint
        End If

        ' Top is set before the checkbox is filled, and TopPos moves past the panel afterwards.
        If ValidShip.Chemical.GetRiskGroup4 Then
            pnlRiskGroup4.Visible = True
            pnlRiskGroup4.Top = TopPos
            Me.chkRiskGroup4.Checked = ValidShip.Chemical.RiskGroup4
            TopPos = pnlRiskGroup4.Top + pnlRiskGroup4.Height
        End If

        If (ValidShip.Chemical.ShowInHalationToxicity()) Then
            pnlInhalationToxicity.Visible = True
            pnlInhalationToxicity.Top = TopPos
            ' RegType 2 offers vapour, mist or none. Other types hide vapour and relabel mist as
            ' "Yes" and none as "No", so Mist stands for a yes answer.
            If (ValidShip.Shipment.RegType = 2) Then
                Me.Label5.Text = "Does this material have an Inhalation Toxicity of"
            Else
                Me.Label5.Text = "Does this material have an Inhalation Toxicity"
                optVapour.Visible = False
                optMist.Text = "Yes"
                optNoneInHale.Text = "No"
            End If
            ' Each option is checked by comparing its own enum value, so exactly one is checked
            ' when the stored toxicity is one of the three.
            optVapour.Checked = ValidShip.Chemical.InhalationToxicity = clsChemical.InhalationToxicityTypeType.Vapour
            optMist.Checked = ValidShip.Chemical.InhalationToxicity = clsChemical.InhalationToxicityTypeType.Mist
            optNoneInHale.Checked = ValidShip.Chemical.InhalationToxicity = clsChemical.InhalationToxicityTypeType.None
            TopPos = pnlInhalationToxicity.Top + pnlInhalationToxicity.Height
        End If

        If ValidShip.Chemical.ERAPRequired Then
            pnlERAP.Visible = True
            pnlERAP.Top = TopPos
            TopPos = pnlERAP.Top + pnlERAP.Height
            txtERAPTruckWeight.Value = ValidShip.Chemical.ERAPTruckWeight
            txtERAPNumber.Text = ValidShip.Chemical.ERAPNumber
            chkERAPNotRequired.Checked = ValidShip.Chemical.ERAPNotRequired
            ' The ERAP number and its not-required box are hidden when the truck weight is at or
            ' below the limit. A weight equal to the limit also hides them.
            If ValidShip.Chemical.ERAPTruckWeight <= ValidShip.Chemical.ERAPLimit Then
                lblERAPNumber.Visible = False
                txtERAPNumber.Visible = False
                chkERAPNotRequired.Visible = False
            End If
        End If

        If ValidShip.Chemical.DeltaVariation Then
            pnlDeltaVar.Visible = True
            pnlDeltaVar.Top = TopPos
            chkOK2Ship.Checked = ValidShip.Chemical.OK2ShipDelta
            TopPos = pnlDeltaVar.Top + pnlDeltaVar.Height
        End If

        ' In screen-only use, Cancel and Back are hidden.
        If ScreenOnly Then
            Me.cmdCancel.Visible = False
            Me.cmdBack.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each GotFocus handler copies the control's tooltip into the status label. Update repaints the
    ''' label before focus handling continues, without handling other messages.
    ''' </summary>
    Private Sub optNormal_GotFocus(sender As Object, e As EventArgs) Handles optNormal.GotFocus
        ' Each GotFocus handler reads the tooltip set on its own control, so the control named in
        ' GetToolTip must match the control in Handles.
        lblDetailStatus.Text = ToolTip1.GetToolTip(optNormal)
        lblDetailStatus.Update()
    End Sub

    Private Sub _optPKGroup_0_GotFocus(sender As Object, e As EventArgs) Handles _optPKGroup_0.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_optPKGroup_0)
        lblDetailStatus.Update()
    End Sub

    Private Sub _optPKGroup_1_GotFocus(sender As Object, e As EventArgs) Handles _optPKGroup_1.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_optPKGroup_1)
        lblDetailStatus.Update()
    End Sub

    Private Sub _optPKGroup_2_GotFocus(sender As Object, e As EventArgs) Handles _optPKGroup_2.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_optPKGroup_2)
        lblDetailStatus.Update()
    End Sub

    Private Sub _optPKGroup_3_GotFocus(sender As Object, e As EventArgs) Handles _optPKGroup_3.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_optPKGroup_3)
        lblDetailStatus.Update()
    End Sub

    Private Sub optSpecial_GotFocus(sender As Object, e As EventArgs) Handles optSpecial.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(optSpecial)
        lblDetailStatus.Update()

    End Sub

    ''' <summary>
    ''' The custom input controls raise GotFocus with one object argument instead of sender and
    ''' EventArgs, so these handlers take that single parameter.
    ''' </summary>
    Private Sub txtAuth_GotFocus(uniqueid As Object) Handles txtAuth.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtAuth)
        lblDetailStatus.Update()

    End Sub

    Private Sub txtAuth2_GotFocus(uniqueid As Object) Handles txtAuth2.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtAuth2)
        lblDetailStatus.Update()

    End Sub

    Private Sub txtAuthCargo_GotFocus(uniqueid As Object) Handles txtAuthCargo.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtAuthCargo)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtAuthClass_GotFocus(uniqueid As Object) Handles txtAuthClass.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtAuthClass)
        lblDetailStatus.Update()


    End Sub

    Private Sub txtConcentration_GotFocus(uniqueid As Object) Handles txtConcentration.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtConcentration)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtDimensions_GotFocus(uniqueid As Object) Handles txtDimensions.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtDimensions)
        lblDetailStatus.Update()


    End Sub

    Private Sub txtElement_GotFocus(sender As Object, e As EventArgs) Handles txtElement.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtElement)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtExplosiveID_GotFocus(uniqueid As Object) Handles txtExplosiveID.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtExplosiveID)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtRadioAddElement_GotFocus(uniqueid As Object) Handles txtRadioAddElement.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtRadioAddElement)
        lblDetailStatus.Update()

    End Sub

    Private Sub txtRadioDesc_GotFocus(uniqueid As Object) Handles txtRadioDesc.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtRadioDesc)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtRadioQty_GotFocus(uniqueid As Object) Handles txtRadioQty.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtRadioQty)
        lblDetailStatus.Update()


    End Sub

    Private Sub txtSRL_GotFocus(uniqueid As Object) Handles txtSRL.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtSRL)
        lblDetailStatus.Update()

    End Sub

    Private Sub txtTransport_GotFocus(uniqueid As Object) Handles txtTransport.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtTransport)
        lblDetailStatus.Update()


    End Sub

    Private Sub chkPyrophoric_GotFocus(sender As Object, e As EventArgs) Handles chkPyrophoric.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkPyrophoric)
        lblDetailStatus.Update()
    End Sub

    ''' <summary>
    ''' txtCSI follows the same one-argument focus pattern as the other custom inputs.
    ''' </summary>
    Private Sub txtCSI_GotFocus(UniqueID As Object) Handles txtCSI.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtCSI)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtCSI_Load(sender As Object, e As EventArgs) Handles txtCSI.Load

    End Sub
End Class
