' Drives the packaging step of a shipment wizard: it shows the chemical and shipment held in
' ValidShip, lets the user choose a shipment option, packaging, quantities, weights and overpack
' details, and on Next writes the screen back through SetVars. Form_Load fills the screen while
' m_blnLoading is True, so handlers that test that flag skip their work until loading ends. The
' option-button handlers each call SetVars and then refill the packaging combos with
' FillPackaging, saving and restoring m_blnLoading around the refill. Quantity and weight changes
' go through CheckWeights. The form is closed by cmdNext with OK2Continue set True.
#Region "Imports"
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
#End Region
Partial Public Class frmShipWizPackage
	
	Inherits System.Windows.Forms.Form
	
	Public WithEvents cmdInnerCalc As System.Windows.Forms.Button
	''' <summary>
	''' ToolTip1 carries the text each GotFocus handler copies into lblDetailStatus, and it is also
	''' passed to HelpFile.ShowHelp. IMO and TDG loads replace the tooltips of the three shipment
	''' options.
	''' </summary>
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cboWeight As System.Windows.Forms.ComboBox
	''' <summary>
	''' Its Checked and Enabled states come from the values SetShipmentOptions returns during load.
	''' Its visibility follows ValidShip.Chemical.ShowExceptions.
	''' </summary>
	Public WithEvents optShip17313 As System.Windows.Forms.RadioButton
	Public WithEvents optAirCargo As System.Windows.Forms.RadioButton
	Public WithEvents optShipNonBulk As System.Windows.Forms.RadioButton
	Public WithEvents optShipExc As System.Windows.Forms.RadioButton
	Public WithEvents optShip1734 As System.Windows.Forms.RadioButton
	Public WithEvents chkOverPacked As System.Windows.Forms.CheckBox
	Public WithEvents optLTDQTY As System.Windows.Forms.RadioButton
	Public WithEvents lblNumOverPacks As System.Windows.Forms.Label
	Public WithEvents cmdReminder As System.Windows.Forms.Button
	Public WithEvents txtQty As CyleNix.ctlDoubleBox
	Public WithEvents txtInnerQty As CyleNix.ctlDoubleBox
	Public WithEvents cboInnerPackID As CyleNix.ctlComboBox
	Public WithEvents cboUnitsAbbr As CyleNix.ctlComboBox
	Public WithEvents txtChemicalWeight As CyleNix.ctlDoubleBox
	Public WithEvents txtRate As CyleNix.ctlDoubleBox
	Public WithEvents txtCharges As CyleNix.ctlDoubleBox
	Public WithEvents lblCharges As System.Windows.Forms.Label
	Public WithEvents lblRate As System.Windows.Forms.Label
	Public WithEvents lblChemicalWeight As System.Windows.Forms.Label
	''' <summary>
	''' Holds the overpack controls. Load shrinks it by 22 when the small-quantity option is hidden,
	''' and moves it to Top 71 for lithium batteries.
	''' </summary>
	Public WithEvents _fraPanel_1 As System.Windows.Forms.GroupBox
	''' <summary>
	''' In IMO and TDG mode these three combos hold the instruction matching the chosen option. The
	''' option click handlers leave only the combo of the checked option enabled.
	''' </summary>
	Public WithEvents cboTank As System.Windows.Forms.ComboBox
	Public WithEvents cboIBC As System.Windows.Forms.ComboBox
	Public WithEvents cboPacking As System.Windows.Forms.ComboBox
	Public WithEvents txtOverPackMarkings As CyleNix.ctlTextBox
	Public WithEvents txtWeight As CyleNix.ctlDoubleBox
	Public WithEvents txtOuterQty As CyleNix.ctlDoubleBox
	Public WithEvents cboOuterPackID As CyleNix.ctlComboBox
	Public WithEvents cboOverPackedID As CyleNix.ctlComboBox
	Public WithEvents txtNumOverPacks As CyleNix.ctlDoubleBox
	Public WithEvents lblOverPacked As System.Windows.Forms.Label
	Public WithEvents lblOverPackMarkings As System.Windows.Forms.Label
	Public WithEvents lblAirCargo As System.Windows.Forms.Label
	Public WithEvents lblExceptions As System.Windows.Forms.Label
	Public WithEvents lblNonBulk As System.Windows.Forms.Label
	Public WithEvents lblPkGroup As System.Windows.Forms.Label
	Public WithEvents lblClass As System.Windows.Forms.Label
     
	''' <summary>
	''' Clears the status line, because Cancel has no tooltip text to show there.
	''' </summary>
	Private Sub cmdCancel_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.GotFocus
        
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		' Picks a help topic by regulation type. IMO and TDG share the same topic, and any other
		' type opens no help.
		If ValidShip.Shipment.RegType = eDOTRegulationType.Domestic Then
            HelpFile.ShowHelp(Me, ToolTip1, "1056", False, False)
        ElseIf ValidShip.Shipment.RegType = eDOTRegulationType.International Then 
            HelpFile.ShowHelp(Me, ToolTip1, "1061", False, False)
        ElseIf ValidShip.Shipment.RegType = eDOTRegulationType.IMO Then 
            HelpFile.ShowHelp(Me, ToolTip1, "1062", False, False)
        ElseIf ValidShip.Shipment.RegType = eDOTRegulationType.TDG Then 
            HelpFile.ShowHelp(Me, ToolTip1, "1062", False, False)
        End If
	End Sub
	
	''' <summary>
	''' The calculator only writes results back when it reports at least one receptacle. Closing it
	''' with TotalReceptacles at 0 leaves both quantities untouched.
	''' </summary>
	Private Sub cmdInnerCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInnerCalc.Click
        Dim frmInnerCalc As New frmInnerCalc

        With frmInnerCalc
            .Sys = Sys
            .ShippingUnits = ValidShip.Chemical.ShippingUnits
            .CurrentUnits = cboUnitsAbbr.Value
            ' CInt rounds to even rather than truncating, so an inner quantity of 2.5 is sent as 2
            ' and 3.5 is sent as 4.
            .InnerQty = CInt(txtInnerQty.Value)
            .Qty = txtQty.Value
            .ShowDialog()

            If .TotalReceptacles > 0 Then
                txtInnerQty.Value = (.TotalReceptacles)
                txtQty.Value = (.TotalVolume)
                ' Runs once more after both quantities are replaced, so the weight check sees the
                ' calculated pair together.
                CheckWeights()
            End If
        End With
        frmInnerCalc = Nothing
    End Sub
	
	Private Sub cmdInnerCalc_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInnerCalc.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdInnerCalc)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub cmdInnerLimits_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInnerLimits.Click
        Dim I As Integer
        Dim frmInnerLimits As frmInnerLimits
        ' SetVars runs before ValidShip is handed to the limits dialog, as every handler here does
        ' before working with the packaging choices.
        SetVars()
        frmInnerLimits = New frmInnerLimits

        With frmInnerLimits
            .Sys = Sys
            .ValidShip = ValidShip
            .ShowDialog()
            ' Only a positive row ID returned by the dialog is matched. The first combo entry
            ' whose ItemData equals it is selected, and if no entry matches, the current selection
            ' stays.
            If NC(.InnerPackaging_RowID) > 0 Then
                For I = 0 To cboInnerPackID.ListCount - 1
                    If cboInnerPackID.ItemData(I) = .InnerPackaging_RowID Then
                        cboInnerPackID.ListIndex = I
                        Exit For
                    End If
                Next I
            End If
        End With
        frmInnerLimits = Nothing
    End Sub
	
	Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
		' SetVars must run before Close so ValidShip holds the screen values. OK2Continue is reset
		' to False in Form_Load, so closing the form any other way leaves it False.
		SetVars()
		OK2Continue = True
		Me.Close()
	End Sub
	
	Private Sub cmdNext_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.GotFocus
        
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
	End Sub
	
	Private Sub cmdReminder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReminder.Click
        Dim frmShipWizReminder As frmShipWizReminder
        frmShipWizReminder = New frmShipWizReminder

        With frmShipWizReminder
            ' The reminder gets the chemical and shipment identity plus ValidShip itself.
            ' ShowScreenOnly is set True before the modal dialog opens.
            .UNNum = ValidShip.Chemical.UNNum
            .Material = ValidShip.Chemical.Material
            .ClassDOT = ValidShip.Chemical.ClassDOT
            .PKGroup = ValidShip.Chemical.PKGroup
            .ModeDesc = ValidShip.Shipment.ModeDesc
            .CustomerID = ValidShip.Shipment.CustomerID
            .ValidShip = ValidShip
            .ShowScreenOnly = True
            .ShowDialog()
        End With
        frmShipWizReminder = Nothing
    End Sub
	
	Private Sub cmdReminder_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReminder.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdReminder)
        lblDetailStatus.Update()
	End Sub
	
	''' <summary>
	''' Activated can fire many times, but m_blnOneTimeOnly (set True in Form_Load) limits the popup
	''' to the first activation. That activation comes after Load, so the popup matches whichever
	''' option Load left checked. With none of the three checked, no popup appears.
	''' </summary>
	Private Sub Form_Activate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If m_blnOneTimeOnly Then
			m_blnOneTimeOnly = False
			If optShipExc.Checked Then
				PopupReg(ValidShip.Chemical.Exceptions)
			ElseIf optShipNonBulk.Checked Then 
				PopupReg(ValidShip.Chemical.NonBulk)
			ElseIf optAirCargo.Checked Then 
				PopupReg(ValidShip.Chemical.AirCargo)
			End If
		End If
	End Sub
    
	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
					  
		Dim varTemp2 As Boolean
		Dim varTemp1 As Boolean
        Dim varTempIOptShipNonBulk As Boolean
        Dim varTempIOptShipExc As Boolean
        Dim bOptShipExcChecked As Boolean
        Dim bOptShipExcEnable As Boolean
        Dim bOptShipNonBulkChecked As Boolean
        Dim bOptAirCargoChecked As Boolean
        Dim bOptAirCargoEnable As Boolean
        Dim bOptShipNonBulkEnable As Boolean
        Dim strRGQtyNonBulk As String, strRGQtyExcepted As String, strRGQtyBulk As String
        Dim bTempShipExc As Boolean, bTempShipNonBulk As Boolean, bTempShipBulk As Boolean
		
		' Set before anything else so the first Activated event shows the regulation popup.
		' m_blnLoading stays True until the very end of this method, keeping gated handlers idle
		' while controls are filled.
		m_blnOneTimeOnly = True
		lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"
		OK2Continue = False
		m_blnLoading = True
        strRGQtyNonBulk = ""
		strRGQtyExcepted = ""
		strRGQtyBulk = ""
		
		' For International shipments each of ShipExc, ShipNonBulk and ShipBulk is set alone in
		' turn, and GetMaxNetQty is called for each, giving three label suffixes such as " (x)".
		' The original three flags are restored afterwards because later code in this method reads
		' them to check the options. Other regulation types keep empty suffixes.
		If ValidShip.Shipment.RegType = eDOTRegulationType.International Then
            bTempShipExc = ValidShip.Chemical.ShipExc
            bTempShipNonBulk = ValidShip.Chemical.ShipNonBulk
            bTempShipBulk = ValidShip.Chemical.ShipBulk
            ValidShip.Chemical.ShipExc = True
            ValidShip.Chemical.ShipNonBulk = False
            ValidShip.Chemical.ShipBulk = False

            strRGQtyExcepted = " (" & GetMaxNetQty(Sys, ValidShip) & ")"


            ValidShip.Chemical.ShipExc = False
            ValidShip.Chemical.ShipNonBulk = True
            ValidShip.Chemical.ShipBulk = False

            strRGQtyNonBulk = " (" & GetMaxNetQty(Sys, ValidShip) & ")"


            ValidShip.Chemical.ShipExc = False
            ValidShip.Chemical.ShipNonBulk = False
            ValidShip.Chemical.ShipBulk = True

            strRGQtyBulk = " (" & GetMaxNetQty(Sys, ValidShip) & ")"
            ValidShip.Chemical.ShipExc = bTempShipExc
            ValidShip.Chemical.ShipNonBulk = bTempShipNonBulk
            ValidShip.Chemical.ShipBulk = bTempShipBulk
        End If
		
        ' The reminder button shows only for Domestic shipments whose ModeID is 6 through 9
        ' inclusive. ModeID 5 or 10 hides it.
        cmdReminder.Visible = (ValidShip.Shipment.ModeID >= 6 And ValidShip.Shipment.ModeID <= 9) And ValidShip.Shipment.RegType = eDOTRegulationType.Domestic

        ' A chemical-specific outer packaging wins when its ID is above 0. Otherwise the package
        ' keeps its own ID, so a chemical value of 0 with a package value of 14 leaves 14.
        ValidShip.Package.OuterPackID = IIf(ValidShip.Chemical.OuterPackID > 0, ValidShip.Chemical.OuterPackID, ValidShip.Package.OuterPackID)

        lblUNNum.Text = ValidShip.Chemical.UNNum
        lblMaterial.Text = ValidShip.Chemical.Material
        lblClass.Text = BuildClass(ValidShip.Chemical.ClassDOT, ValidShip.Chemical.Subsidiary1, ValidShip.Chemical.Subsidiary2)
        lblPkGroup.Text = ValidShip.Chemical.PKGroup
        chkOverPacked.Checked = ValidShip.Package.OverPacked
        txtNumOverPacks.Value = (ValidShip.Package.NumOverPacks)
        txtOverPackMarkings.Text = ValidShip.Package.OverPackMarkings
        SetDefaultScreen()
        ' Applied after SetDefaultScreen and the overpack values are loaded, this locks the
        ' checkbox on so the user cannot clear it.
        If ValidShip.Chemical.ForceOverPack = True Then
            chkOverPacked.Checked = True
            chkOverPacked.Enabled = False
        End If

        ' The first fill uses both flags False, an empty string and 0. The combos are filled again
        ' near the end of the method, once SetVars has run, with the chemical's spec-only setting
        ' and spec packaging.
        FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, False, False, "", 0)

        FillOverPack(Sys, cboOverPackedID, ValidShip)


        ' Each regulation type relabels the same three option buttons. Domestic and International
        ' check the first option from ShipExc. IMO and TDG turn them into Packing/IBC/Tank
        ' selectors, hide their regulation labels, fill the instruction combos and show optLTDQTY.
        ' They check the Packing option only if cboPacking came out enabled.
        Select Case ValidShip.Shipment.RegType
            Case eDOTRegulationType.Domestic
                optShipExc.Text = "Exception Non-SPEC" : optShipNonBulk.Text = "NonBulk: SPEC" : optAirCargo.Text = "Bulk"
                optShipExc.Checked = ValidShip.Chemical.ShipExc

            Case eDOTRegulationType.International
                optShipExc.Text = "LTD QTY" : optShipNonBulk.Text = "Passenger" : optAirCargo.Text = "Cargo"
                optShipExc.Checked = ValidShip.Chemical.ShipExc

            Case eDOTRegulationType.IMO
                optShipExc.Text = "Packing" : ToolTip1.SetToolTip(optShipExc, "Packing Instructions") : lblExceptions.Visible = False
                optShipNonBulk.Text = "IBC" : ToolTip1.SetToolTip(optShipNonBulk, "IBC Instructions") : lblNonBulk.Visible = False
                optAirCargo.Text = "Tank" : ToolTip1.SetToolTip(optAirCargo, "Tank Instructions") : lblAirCargo.Visible = False
                FillIMOCombos(Sys)
                optLTDQTY.Visible = True
                If cboPacking.Enabled Then optShipExc.Checked = True

            Case eDOTRegulationType.TDG
                optShipExc.Text = "Packing" : ToolTip1.SetToolTip(optShipExc, "Packing Instructions") : lblExceptions.Visible = False
                optShipNonBulk.Text = "IBC" : ToolTip1.SetToolTip(optShipNonBulk, "IBC Instructions") : lblNonBulk.Visible = False
                optAirCargo.Text = "Tank" : ToolTip1.SetToolTip(optAirCargo, "Tank Instructions") : lblAirCargo.Visible = False
                FillTDGCombos(Sys)
                optLTDQTY.Visible = True
                If cboPacking.Enabled Then optShipExc.Checked = True

        End Select
		
		lblModeDesc.Text = ValidShip.Shipment.ModeDesc
		lblCustomerID.Text = ValidShip.Shipment.CustomerID
		' The RQ label and No-RQ checkbox are only ever made visible here, when the chemical's RQ
		' text is exactly "RQ".
		If ValidShip.Chemical.RQ = "RQ" Then
			lblRQ.Visible = True
			chkNORQ.Visible = True
		End If
		txtInnerQty.Value = ValidShip.Chemical.InnerQty
        ' For lithium batteries the inner quantity, quantity and units are shown but cannot be
        ' edited. The same test disables all three.
        txtInnerQty.Enabled = Not ValidShip.Chemical.IsLithiumBattery()

        txtQty.Value = ValidShip.Chemical.Qty
        txtQty.Enabled = Not ValidShip.Chemical.IsLithiumBattery()

        txtOuterQty.Value = (ValidShip.Package.OuterQty)
		
		cboUnitsAbbr.Text(False) = ValidShip.Chemical.UnitsAbbr
        cboUnitsAbbr.Enabled = Not ValidShip.Chemical.IsLithiumBattery()

        txtWeight.Value = ValidShip.Package.Weight
		txtVolume.Value = ValidShip.Chemical.Volume
        chkNORQ.Checked = ValidShip.Chemical.NoRQ

        cboWeight.Items.Add("lbs")
		cboWeight.Items.Add("kg")
		' Index 1 is kg and index 0 is lbs. kg is chosen when WeightType is "kg", or when it is
		' blank and the regulation is International or TDG. For example, a blank type on an IMO
		' shipment selects lbs.
		cboWeight.SelectedIndex = IIf(ValidShip.Package.WeightType = "kg" Or (Len(Trim(ValidShip.Package.WeightType)) = 0 And (ValidShip.Shipment.RegType = eDOTRegulationType.International Or ValidShip.Shipment.RegType = eDOTRegulationType.TDG)), 1, 0)

        ' ==============
        ' Shipment Mode
        ' ==============
        optShipNonBulk.Checked = ValidShip.Chemical.ShipNonBulk
        ' This can check the NonBulk or Bulk option after the first option was checked earlier;
        ' since the three are radio buttons, whichever is checked last in the group stays checked.
        optAirCargo.Checked = ValidShip.Chemical.ShipBulk


        ' The stored instruction goes into the combo that belongs to the checked option. A blank
        ' or whitespace-only instruction leaves all three combos as filled.
        If (ValidShip.Shipment.RegType = eDOTRegulationType.IMO) Or (ValidShip.Shipment.RegType = eDOTRegulationType.TDG) Then
            optLTDQTY.Checked = ValidShip.Chemical.IMOLTDQTY
            If Len(Trim(ValidShip.Chemical.IMOInstruction)) > 0 Then
                If optShipExc.Checked Then cboPacking.Text = ValidShip.Chemical.IMOInstruction
                If optShipNonBulk.Checked Then cboIBC.Text = ValidShip.Chemical.IMOInstruction
                If optAirCargo.Checked Then cboTank.Text = ValidShip.Chemical.IMOInstruction
            End If

        Else
            ' Domestic and International labels show the chemical's regulation text plus the
            ' quantity suffixes computed above. For Domestic the suffixes are empty strings.
            lblExceptions.Text = ValidShip.Chemical.Exceptions & strRGQtyExcepted
            lblNonBulk.Text = ValidShip.Chemical.NonBulk & strRGQtyNonBulk
            lblAirCargo.Text = ValidShip.Chemical.AirCargo & strRGQtyBulk
            bOptShipExcChecked = optShipExc.Checked
            bOptShipExcEnable = optShipExc.Enabled
            bOptShipNonBulkChecked = optShipNonBulk.Checked
            bOptShipNonBulkEnable = optShipNonBulk.Enabled
            bOptAirCargoChecked = optAirCargo.Checked
            bOptAirCargoEnable = optAirCargo.Enabled
            ' The six option states are copied into locals, passed to SetShipmentOptions together
            ' with four more locals, and copied back to the controls after it returns. The four
            ' extra locals later set the small-quantity options.
            Call SetShipmentOptions(bOptShipExcChecked, bOptShipExcEnable, bOptShipNonBulkChecked, bOptShipNonBulkEnable, bOptAirCargoChecked, bOptAirCargoEnable, varTemp1, varTemp2, varTempIOptShipNonBulk, varTempIOptShipExc, ValidShip)
            optShipExc.Checked = bOptShipExcChecked
            optShipExc.Enabled = bOptShipExcEnable
            optShipNonBulk.Enabled = bOptShipNonBulkEnable
            optShipNonBulk.Checked = bOptShipNonBulkChecked
            optAirCargo.Enabled = bOptAirCargoEnable
            optAirCargo.Checked = bOptAirCargoChecked
            ' For Domestic, NonBulk is chosen by default when it is enabled and neither Bulk nor
            ' the exception option is checked. Otherwise, if the exception option is not checked,
            ' the values SetShipmentOptions returned are applied again so the radio group ends in
            ' that state.
            If (ValidShip.Shipment.RegType = eDOTRegulationType.Domestic) And (bOptShipNonBulkEnable) And (Not optAirCargo.Checked) And (Not optShipExc.Checked) Then
                optShipNonBulk.Checked = True
                optAirCargo.Checked = False
            ElseIf (ValidShip.Shipment.RegType = eDOTRegulationType.Domestic) And (Not optShipExc.Checked) Then
                optShipNonBulk.Checked = bOptShipNonBulkChecked
                optAirCargo.Checked = bOptAirCargoChecked
            End If
        End If

        ' The four values returned by SetShipmentOptions are applied here: two set the Checked
        ' states of optShip17313 and optShip1734, and two set their Enabled states.
        optShip17313.Checked = varTemp1
		optShip1734.Checked = varTempIOptShipNonBulk
		optShip17313.Enabled = varTemp2
		optShip1734.Enabled = varTempIOptShipExc
		optShip17313.Visible = ValidShip.Chemical.ShowExceptions
		optExcepted.Checked = ValidShip.Package.Excepted
        optExcepted.Visible = ValidShip.Chemical.ShowExceptedQty And Not ValidShip.Chemical.IsRadioActive()
        ' In IMO and TDG mode the excepted option moves to the left edge of optShip17313.
        If (ValidShip.Shipment.RegType = eDOTRegulationType.IMO) Or (ValidShip.Shipment.RegType = eDOTRegulationType.TDG) Then optExcepted.Left = optShip17313.Left
        optShip1734.Visible = ValidShip.Chemical.ShowSmallQuantities And Not ValidShip.Chemical.IsRadioActive()
		' When the small-quantity option is hidden, the excepted option takes its place and every
		' overpack control moves up 22, with the panel 22 shorter, so no gap remains. A panel of
		' height 150 becomes 128.
		If optShip1734.Visible = False Then
			optExcepted.Top = optShip1734.Top
			chkOverPacked.Top = chkOverPacked.Top - 22
			lblOverPacked.Top = lblOverPacked.Top - 22
			cboOverPackedID.Top = cboOverPackedID.Top - 22
			lblNumOverPacks.Top = lblNumOverPacks.Top - 22
			txtNumOverPacks.Top = txtNumOverPacks.Top - 22
			lblOverPackMarkings.Top = lblOverPackMarkings.Top - 22
			txtOverPackMarkings.Top = txtOverPackMarkings.Top - 22
			_fraPanel_1.Height = _fraPanel_1.Height - 22
		End If
		If ValidShip.Chemical.ShipDOTESPEC Then
		End If
        ' For explosives the chemical weight is entered as net explosive mass in kg, with 5
        ' decimal places in a 70-wide box.
        If ValidShip.Chemical.IATA_Explosive Then
            lblChemicalWeight.Text = "NEM (kg)"
            ToolTip1.SetToolTip(lblChemicalWeight, "Net Explosive Mass")
            ToolTip1.SetToolTip(txtChemicalWeight, "Net Explosive Mass")
            txtChemicalWeight.DecimalPlaces = 5
            txtChemicalWeight.Width = 70
        End If
        txtChemicalWeight.Value = ValidShip.Chemical.Weight
		' The chemical weight label and box share one rule: they are shown if the weight is
		' required, required for overpack, or the chemical is an explosive.
		lblChemicalWeight.Visible = ValidShip.Chemical.WeightRequired Or ValidShip.Chemical.WeightRequiredForOverpack Or ValidShip.Chemical.IATA_Explosive
		txtChemicalWeight.Visible = ValidShip.Chemical.WeightRequired Or ValidShip.Chemical.WeightRequiredForOverpack Or ValidShip.Chemical.IATA_Explosive
		' Rate and charges show only for Domestic shipments whose ModeNum is 5. The three other
		' controls copy lblRate's visibility.
		lblRate.Visible = ValidShip.Shipment.ModeNum = 5 And ValidShip.Shipment.RegType = eDOTRegulationType.Domestic
		txtRate.Value = ValidShip.Chemical.Rate
		txtRate.Visible = lblRate.Visible
		lblCharges.Visible = lblRate.Visible
		txtCharges.Value = ValidShip.Chemical.Charges
		txtCharges.Visible = lblRate.Visible
		' Volume shows when either the ground or the air limited-quantity volume is above 0.
		lblVolume.Visible = ValidShip.Chemical.LTDQTYVolume > 0 Or ValidShip.Chemical.LTDQTYVolumeAir > 0
		txtVolume.Visible = lblVolume.Visible
		' SetVars runs before the second fill so FillPackaging reads the option and quantity
		' choices made above. The fill then narrows to spec packaging when the chemical calls for
		' it.
		SetVars()
        FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, ValidShip.Chemical.SpecPackingOnly, ValidShip.Chemical.GetSpecPackaging, 0)
		' Lithium batteries hide the first panel and the three small-quantity and excepted
		' options, move the overpack panel to Top 71, and reapply SetDefaultScreen last.
		If ValidShip.Chemical.IsLithiumBattery Then
			_fraPanel_0.Visible = False
			_fraPanel_1.Top = 71
			optShip1734.Visible = False
			optShip17313.Visible = False
			optExcepted.Visible = False
            SetDefaultScreen()
        End If
        If (ValidShip.Shipment.RegType = eDOTRegulationType.International) And ValidShip.Chemical.GetAuth Then
            optExcepted.Visible = False
        End If


		' Runs once after every value is loaded. txtChemicalWeight_Change skipped its own check
		' while m_blnLoading was True.
		CheckWeights()

        m_blnLoading = False
        ' Called only after m_blnLoading is cleared, so the units handler runs its full logic once
        ' for the loaded units.
        cboUnitsAbbr_Change("")
    End Sub

    Private Sub optAirCargo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAirCargo.Click
		' cmdNext is disabled while the popup shows and the combos refill, and it is enabled again
		' at the end of this handler whatever path was taken. The refill is restricted to spec
		' packaging only when the first option is not checked and the regulation is Domestic or
		' International.
		If optAirCargo.Checked And Not m_blnLoading Then
			cmdNext.Enabled = False
			PopupReg(ValidShip.Chemical.AirCargo)
			SetVars()
            FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, Not optShipExc.Checked And (ValidShip.Shipment.RegType = eDOTRegulationType.Domestic Or ValidShip.Shipment.RegType = eDOTRegulationType.International), "", ValidShip.Chemical.DefaultOuterPackID)
        End If

        ' In IMO and TDG mode only the Tank instruction combo stays enabled. DoEvents lets the
        ' enabled states repaint at once.
        If (ValidShip.Shipment.RegType = eDOTRegulationType.IMO) Or (ValidShip.Shipment.RegType = eDOTRegulationType.TDG) Then
            cboPacking.Enabled = False
            cboIBC.Enabled = False
            cboTank.Enabled = True
            System.Windows.Forms.Application.DoEvents()

        End If

        cmdNext.Enabled = True
    End Sub
	
	Private Sub optAirCargo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAirCargo.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(optAirCargo)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub optLTDQTY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLTDQTY.Click
		Dim blTempEnable As Boolean
		Dim blnTemp As Boolean

		
		blTempEnable = True
        ' In IMO and TDG mode, checking limited quantity disables all three instruction combos,
        ' and clearing it enables all three.
        If (ValidShip.Shipment.RegType = eDOTRegulationType.IMO) Or (ValidShip.Shipment.RegType = eDOTRegulationType.TDG) Then
            cboPacking.Enabled = Not optLTDQTY.Checked
            cboIBC.Enabled = Not optLTDQTY.Checked
            cboTank.Enabled = Not optLTDQTY.Checked
            System.Windows.Forms.Application.DoEvents()
        End If
		If Not m_blnLoading Then
			SetVars()
			blnTemp = m_blnLoading
			m_blnLoading = True
            ' The spec-only flag for the refill depends on the regulation. Domestic and
            ' International use the first option being unchecked, and IMO uses limited quantity
            ' being unchecked. TDG keeps the default True, so a TDG refill with limited quantity
            ' checked still passes True.
            If (ValidShip.Shipment.RegType = eDOTRegulationType.Domestic) Or (ValidShip.Shipment.RegType = eDOTRegulationType.International) Then
                blTempEnable = Not optShipExc.Checked
            ElseIf ValidShip.Shipment.RegType = eDOTRegulationType.IMO Then
                blTempEnable = Not optLTDQTY.Checked
            End If

            FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, blTempEnable, "", 0)
            m_blnLoading = blnTemp
		End If
	End Sub

	Private Sub optLTDQTY_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLTDQTY.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(optLTDQTY)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub optShip17313_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optShip17313.Click
        Dim blnTemp As Boolean

        If optShip17313.Checked And Not m_blnLoading Then
			' The whole form is disabled while the regulation text is shown, so no other control
			' can be used until ShowRegulation returns.
			Me.Enabled = False
			ShowRegulation(Sys, "173.13", "")
			Me.Enabled = True
			SetVars()
			' The flag is saved, forced True for the refill, and then restored, so handlers gated
			' on m_blnLoading stay idle while the combos refill.
			blnTemp = m_blnLoading
			m_blnLoading = True
            FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, Not optShipExc.Checked And (ValidShip.Shipment.RegType = eDOTRegulationType.Domestic Or ValidShip.Shipment.RegType = eDOTRegulationType.International), "", 0)
			m_blnLoading = blnTemp
		End If
	End Sub
	
	Private Sub optShip17313_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optShip17313.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(optShip17313)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub optShip1734_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optShip1734.Click
        Dim blnTemp As Boolean

        If optShip1734.Checked And Not m_blnLoading Then
			SetVars()
			blnTemp = m_blnLoading
			m_blnLoading = True
            ' Same refill as optShip17313_Click, without showing a regulation first.
            FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, Not optShipExc.Checked And (ValidShip.Shipment.RegType = eDOTRegulationType.Domestic Or ValidShip.Shipment.RegType = eDOTRegulationType.International), "", 0)
			m_blnLoading = blnTemp
		End If
	End Sub

    Private Sub optShipExc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optShipExc.Click
        Dim blnTemp As Boolean


        If optShipExc.Checked And Not m_blnLoading Then
            PopupReg(ValidShip.Chemical.Exceptions)
            SetVars()
            blnTemp = m_blnLoading
            m_blnLoading = True
            ' Inside this branch optShipExc is checked, so the spec-only argument always evaluates
            ' to False here. This refill passes 11 as the last argument, where the NonBulk and
            ' Bulk handlers pass DefaultOuterPackID.
            FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, Not optShipExc.Checked And (ValidShip.Shipment.RegType = eDOTRegulationType.Domestic Or ValidShip.Shipment.RegType = eDOTRegulationType.International), "", 11)
            m_blnLoading = blnTemp
        End If

        ' In IMO and TDG mode only the Packing instruction combo stays enabled.
        If (ValidShip.Shipment.RegType = eDOTRegulationType.IMO) Or (ValidShip.Shipment.RegType = eDOTRegulationType.TDG) Then
            cboPacking.Enabled = True
            cboIBC.Enabled = False
            cboTank.Enabled = False
            System.Windows.Forms.Application.DoEvents()

        End If
    End Sub
	
	Private Sub optShipExc_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optShipExc.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(optShipExc)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub optShipNonBulk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optShipNonBulk.Click
        Dim blnTemp As Boolean

        ' Mirrors optAirCargo_Click: cmdNext is off during the popup and refill, and it is
        ' re-enabled at the end.
        If optShipNonBulk.Checked And Not m_blnLoading Then
			cmdNext.Enabled = False
			PopupReg(ValidShip.Chemical.NonBulk)
			SetVars()
			blnTemp = m_blnLoading
			m_blnLoading = True
            FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, Not optShipExc.Checked And (ValidShip.Shipment.RegType = eDOTRegulationType.Domestic Or ValidShip.Shipment.RegType = eDOTRegulationType.International), "", ValidShip.Chemical.DefaultOuterPackID)
            m_blnLoading = blnTemp
        End If

        ' In IMO and TDG mode only the IBC instruction combo stays enabled.
        If (ValidShip.Shipment.RegType = eDOTRegulationType.IMO) Or (ValidShip.Shipment.RegType = eDOTRegulationType.TDG) Then
            cboPacking.Enabled = False
            cboIBC.Enabled = True
            cboTank.Enabled = False
            System.Windows.Forms.Application.DoEvents()

        End If

        cmdNext.Enabled = True
    End Sub
	
	Private Sub optShipNonBulk_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optShipNonBulk.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(optShipNonBulk)
        lblDetailStatus.Update()
	End Sub
	
	''' <summary>
	''' The GotFocus handlers copy the control's tooltip into the status line. Update repaints it
	''' right away, without handling other messages.
	''' </summary>
	Private Sub txtCharges_GotFocus(ByVal UniqueID As Object) Handles txtCharges.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtCharges)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub txtChemicalWeight_Change(ByVal UniqueID As Object) Handles txtChemicalWeight.Change
		' Gated on m_blnLoading, so setting the loaded weight during Form_Load does not trigger a
		' check. Form_Load calls CheckWeights itself instead.
		If Not m_blnLoading Then
			CheckWeights()
		End If
	End Sub
	
	Private Sub txtChemicalWeight_GotFocus(ByVal UniqueID As Object) Handles txtChemicalWeight.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtChemicalWeight)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub txtInnerQty_Change(ByVal UniqueID As Object) Handles txtInnerQty.Change
		' Unlike the chemical weight handler, this runs even while loading, so every inner
		' quantity change, including the one made in Form_Load, triggers a weight check.
		CheckWeights()
	End Sub

	Private Sub txtInnerQty_GotFocus(ByVal UniqueID As Object) Handles txtInnerQty.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtInnerQty)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub txtNumOverPacks_GotFocus(ByVal UniqueID As Object) Handles txtNumOverPacks.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtNumOverPacks)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub txtOuterQty_GotFocus(ByVal UniqueID As Object) Handles txtOuterQty.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtOuterQty)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub txtOverPackMarkings_GotFocus(ByVal UniqueID As Object) Handles txtOverPackMarkings.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtOverPackMarkings)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub txtQty_Change(ByVal UniqueID As Object) Handles txtQty.Change
		' Also ungated, so the quantity set during Form_Load runs CheckWeights before the final
		' check at the end of loading.
		CheckWeights()
	End Sub
	
	Private Sub txtQty_GotFocus(ByVal UniqueID As Object) Handles txtQty.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtQty)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub txtRate_GotFocus(ByVal UniqueID As Object) Handles txtRate.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtRate)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub txtWeight_GotFocus(ByVal UniqueID As Object) Handles txtWeight.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtWeight)
        lblDetailStatus.Update()
	End Sub

    Private Sub chkNORQ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNORQ.Click
        ' Toggling No-RQ runs the weight check again, because the flag can change the outcome
        ' CheckWeights reports.
        CheckWeights()
    End Sub

End Class
