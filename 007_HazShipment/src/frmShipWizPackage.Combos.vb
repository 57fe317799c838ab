' Collects package details for one hazmat shipment and writes them into the shared ValidShip
' object. FillIMOCombos or FillTDGCombos loads the packing, IBC and tank instruction lists.
' Changing the units looks up a conversion factor into m_dblFactor, which CheckWeights then uses
' to derive total volume and the RQ marking. The instruction-combo and excepted-option handlers
' call SetVars first and then HazShipment.FillPackaging, so the fill sees the current choices. The
' m_blnLoading flag is shared by every handler: while it is True, programmatic control changes
' skip their recalculation.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.IO.File
Imports CommonDBLayer
Imports CyraFen
Partial Public Class frmShipWizPackage
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' WithEvents is what lets the Handles clauses in this class attach to these controls, so
	''' removing it silently disconnects the matching handlers.
	''' </summary>
	Public WithEvents _lblLabel_11 As System.Windows.Forms.Label
	Public WithEvents lblRQ As System.Windows.Forms.Label
	Public WithEvents _fraPanel_0 As System.Windows.Forms.GroupBox
	Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_10 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_8 As System.Windows.Forms.Label
	Public WithEvents lblModeDesc As System.Windows.Forms.Label
	Public WithEvents lblCustomerID As System.Windows.Forms.Label
	Public WithEvents lblUNNum As System.Windows.Forms.Label
	Public WithEvents lblMaterial As System.Windows.Forms.Label
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents lblDetailStatus As System.Windows.Forms.Label
	Public WithEvents chkNORQ As System.Windows.Forms.CheckBox
	Public WithEvents optExcepted As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Its Value is copied to Chemical.Volume in SetVars and is not read anywhere else in this
    ''' class.
    ''' </summary>
    Public WithEvents txtVolume As CyleNix.ctlDoubleBox
	Public WithEvents lblVolume As System.Windows.Forms.Label
#End Region 

    ''' <summary>
    ''' Computes total volume as m_dblFactor × txtQty × txtInnerQty, stores it on the chemical,
    ''' derives a quantity for the RQ test, and shows or hides the RQ label and the No-RQ checkbox.
    ''' For example, factor 0.5, qty 4 and inner qty 2 gives "4.000".
    ''' </summary>
    Private Sub CheckWeights()
        Dim blnKGLimit As Boolean
        Dim blnLoading As Boolean
        Dim dblLQLimit As Double

        blnLoading = m_blnLoading
        m_blnLoading = True
        If IsNothing(ValidShip) Then
            Exit Sub
        End If
        ' A zero product is shown as "0" rather than "0.000"; both parse back to 0. Because the
        ' total is stored by parsing the label, ValidShip keeps it rounded to three decimals.
        If m_dblFactor * txtQty.Value * txtInnerQty.Value <> 0 Then
            lblTotalVolume.Text = Format(m_dblFactor * txtQty.Value * txtInnerQty.Value, "0.000")
        Else
            lblTotalVolume.Text = CStr(0)
        End If
        ValidShip.Chemical.TotalVolume = CDbl(lblTotalVolume.Text)
        If Not ValidShip.Chemical.IATA_Explosive Then
            ' For "KG" the weight box is overwritten with total volume × 2.205 and that becomes
            ' the limit; for "L" the limit is the existing weight times inner qty. Any other unit
            ' leaves the limit at 0.
            If UCase(lblToUnits.Text) = "KG" Then
                txtChemicalWeight.Value = CDbl(lblTotalVolume.Text) * 2.205
                dblLQLimit = txtChemicalWeight.Value
            ElseIf UCase(lblToUnits.Text) = "L" Then
                dblLQLimit = txtChemicalWeight.Value * txtInnerQty.Value
            End If
        End If
        ' Class "7" replaces whatever the unit branch produced with RadioQtyCalc.
        If ValidShip.Chemical.ClassDOT = "7" Then
            dblLQLimit = ValidShip.Chemical.RadioQtyCalc
        End If
        ' The threshold test applies only when either the company or the customer country is
        ' exactly "USA".
        blnKGLimit = ValidShip.Shipment.CompanyCountry = "USA" Or ValidShip.Shipment.CustomerCountry = "USA"
        ' For NOS materials the RQ value, label and checkbox are left as they were.
        If Not ValidShip.Chemical.NOS Then
            ' All three conditions must hold, and an RQLimit of 0 turns the test off. For example,
            ' a limit of 120 against an RQLimit of 100 on a USA shipment reaches the threshold. RQ
            ' is then set unless the user ticked No-RQ, and the No-RQ box is offered only in this
            ' case.
            If dblLQLimit >= ValidShip.Chemical.RQLimit And ValidShip.Chemical.RQLimit > 0 And blnKGLimit = True Then
                If chkNORQ.Checked = False Then
                    ValidShip.Chemical.RQ = "RQ"
                    lblRQ.Visible = True
                Else
                    ValidShip.Chemical.RQ = ""
                    lblRQ.Visible = False
                End If
                chkNORQ.Visible = True
            Else
                ValidShip.Chemical.RQ = ""
                lblRQ.Visible = False
                chkNORQ.Visible = False
            End If
        End If
        m_blnLoading = blnLoading

    End Sub

    ''' <summary>
    ''' Runs three queries against Hazmat_IMO_Packing, one per InstructionType, filling cboPacking,
    ''' cboIBC and cboTank. Rows are appended to whatever the combos already hold. An empty result
    ''' adds "-NONE-" and disables the ship option paired with that combo; SetVars uses the same
    ''' pairing to choose the instruction.
    ''' </summary>
    Private Sub FillIMOCombos(ByRef Sys As CommonSystem.clsSystem)
        Dim SQL As String
        Dim rsList As CommonDBLayer.Arrayset


        cboPacking.Visible = True
        SQL = "SELECT Instruction FROM Hazmat_IMO_Packing WHERE HazmatID = " & ValidShip.Chemical.HazmatID & " AND InstructionType = 'PACKING' ORDER BY Instruction DESC"
        If Sys.objHazCommonDB.OpenArraySet(SQL, rsList) Then

            With rsList
                If Not .IsEmptySet Then
                    .MoveFirst()
                    Do While Not .EOF
                        cboPacking.Items.Add(.DefField("Instruction").Value(-1))
                        .MoveNext()
                    Loop
                Else
                    cboPacking.Items.Add("-NONE-")
                    optShipExc.Enabled = False
                End If
            End With
        End If
        ' Setting SelectedIndex raises SelectedIndexChanged, so cboPacking_Change and its siblings
        ' do real work unless m_blnLoading is True at this point.
        cboPacking.SelectedIndex = 0
        cboPacking.Enabled = True
        cboIBC.Visible = True
        SQL = "SELECT Instruction FROM Hazmat_IMO_Packing WHERE HazmatID = " & ValidShip.Chemical.HazmatID & " AND InstructionType = 'IBC' ORDER BY Instruction"
        If Sys.objHazCommonDB.OpenArraySet(SQL, rsList) Then

            With rsList
                If Not .IsEmptySet Then
                    .MoveFirst()
                    Do While Not .EOF
                        cboIBC.Items.Add(.DefField("Instruction").Value(-1))
                        .MoveNext()
                    Loop
                Else
                    cboIBC.Items.Add("-NONE-")
                    optShipNonBulk.Enabled = False
                End If
            End With
        End If
        cboIBC.SelectedIndex = 0
        ' IBC and tank lists are shown but left disabled; only the packing list starts out
        ' editable.
        cboIBC.Enabled = False

        cboTank.Visible = True
        SQL = "SELECT Instruction FROM Hazmat_IMO_Packing WHERE HazmatID = " & ValidShip.Chemical.HazmatID & " AND InstructionType = 'TANK' ORDER BY Instruction"
        If Sys.objHazCommonDB.OpenArraySet(SQL, rsList) Then

            With rsList
                If Not .IsEmptySet Then
                    .MoveFirst()
                    Do While Not .EOF
                        cboTank.Items.Add(.DefField("Instruction").Value(-1))
                        .MoveNext()
                    Loop
                Else
                    cboTank.Items.Add("-NONE-")
                    optAirCargo.Enabled = False
                End If
            End With
        End If
        cboTank.SelectedIndex = 0
        cboTank.Enabled = False


    End Sub

    ''' <summary>
    ''' Mirrors FillIMOCombos line for line but reads Hazmat_TDG_Packing, so any change to the combo
    ''' filling or the option disabling has to be made in both methods.
    ''' </summary>
    Private Sub FillTDGCombos(ByRef Sys As CommonSystem.clsSystem)
        Dim SQL As String
        Dim rsList As CommonDBLayer.Arrayset

        cboPacking.Visible = True
        SQL = "SELECT Instruction FROM Hazmat_TDG_Packing WHERE HazmatID = " & ValidShip.Chemical.HazmatID & " AND InstructionType = 'PACKING' ORDER BY Instruction DESC"
        If Sys.objHazCommonDB.OpenArraySet(SQL, rsList) Then

            With rsList
                If Not .IsEmptySet Then
                    .MoveFirst()
                    Do While Not .EOF
                        cboPacking.Items.Add(.DefField("Instruction").Value(-1))
                        .MoveNext()
                    Loop
                Else
                    cboPacking.Items.Add("-NONE-")
                    optShipExc.Enabled = False
                End If
            End With
        End If
        cboPacking.SelectedIndex = 0
        cboPacking.Enabled = True
        cboIBC.Visible = True
        SQL = "SELECT Instruction FROM Hazmat_TDG_Packing WHERE HazmatID = " & ValidShip.Chemical.HazmatID & " AND InstructionType = 'IBC' ORDER BY Instruction"
        If Sys.objHazCommonDB.OpenArraySet(SQL, rsList) Then

            With rsList
                If Not .IsEmptySet Then
                    .MoveFirst()
                    Do While Not .EOF
                        cboIBC.Items.Add(.DefField("Instruction").Value(-1))
                        .MoveNext()
                    Loop
                Else
                    cboIBC.Items.Add("-NONE-")
                    optShipNonBulk.Enabled = False
                End If
            End With
        End If
        cboIBC.SelectedIndex = 0
        cboIBC.Enabled = False

        cboTank.Visible = True
        SQL = "SELECT Instruction FROM Hazmat_TDG_Packing WHERE HazmatID = " & ValidShip.Chemical.HazmatID & " AND InstructionType = 'TANK' ORDER BY Instruction"
        If Sys.objHazCommonDB.OpenArraySet(SQL, rsList) Then

            With rsList
                If Not .IsEmptySet Then
                    .MoveFirst()
                    Do While Not .EOF
                        cboTank.Items.Add(.DefField("Instruction").Value(-1))
                        .MoveNext()
                    Loop
                Else
                    cboTank.Items.Add("-NONE-")
                    optAirCargo.Enabled = False
                End If
            End With

        End If
        cboTank.SelectedIndex = 0
        cboTank.Enabled = False


    End Sub
	
	Private Sub PopupReg(ByVal v_strReg As String)
		Dim SQL As String
		Dim rsPop As CommonDBLayer.Arrayset
		
        ' InStr looks for the whole Flags value inside the literal, so the popup is skipped only
        ' when Flags is non-blank and occurs within that string. The Len test is needed because
        ' InStr returns 1 for an empty search string, which would otherwise suppress the popup.
        If InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) = 0 Or Len(Trim(Sys.objSecurity.Flags)) = 0 Then
            ' The form stays disabled while the regulation is displayed, so the user cannot change
            ' the package until ShowRegulation returns.
            Me.Enabled = False
            ' This ID is redirected to another regulation and shown without consulting the ShipPop
            ' column.
            If v_strReg = "173.21" Then
                ' The extra parentheses around Sys pass a copy of the reference, so ShowRegulation
                ' cannot replace this form's Sys even if its parameter is ByRef.
                HazShipment.ShowRegulation((Sys), "173.308", ValidShip.Chemical.Special)
            Else
                ' Quotes in the ID are doubled before it is embedded in the SQL literal. A
                ' regulation with no row, or with ShipPop False, shows nothing.
                SQL = "SELECT ShipPop FROM Regulations WHERE RegulationID = '" & VB.Replace(v_strReg, "'", "''") & "'"
                If Sys.objHazCommonDB.OpenArraySet(SQL, rsPop) Then
                    If Not rsPop.IsEmptySet Then
                        If rsPop.DefField("SHIPPOP").Value(-1) <> False Then
                            HazShipment.ShowRegulation((Sys), v_strReg, ValidShip.Chemical.Special)
                        End If
                    End If
                End If
            End If
            Me.Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Shows the overpack controls only when Overpacked is ticked, then resizes the panel to end 7
	''' pixels below its last visible control. For example, a checkbox at Top 100 with Height 17
	''' gives a panel height of 124. It then stacks the buttons and status line below the panel and
	''' sizes the form to fit.
	''' </summary>
	Private Sub SetDefaultScreen()
		lblOverPacked.Visible = chkOverPacked.Checked
        cboOverPackedID.Visible = chkOverPacked.Checked
		txtNumOverPacks.Visible = chkOverPacked.Checked
		lblNumOverPacks.Visible = chkOverPacked.Checked
		lblOverPackMarkings.Visible = chkOverPacked.Checked
		txtOverPackMarkings.Visible = chkOverPacked.Checked
		
		If Not chkOverPacked.Checked Then
			_fraPanel_1.Height = chkOverPacked.Top + chkOverPacked.Height + 7
		Else
			_fraPanel_1.Height = txtOverPackMarkings.Top + txtOverPackMarkings.Height + 7
		End If
		
		cmdHelp.Top = _fraPanel_1.Top + _fraPanel_1.Height + 7
		cmdBack.Top = _fraPanel_1.Top + _fraPanel_1.Height + 7
		cmdCancel.Top = _fraPanel_1.Top + _fraPanel_1.Height + 7
		cmdNext.Top = _fraPanel_1.Top + _fraPanel_1.Height + 7
		lblDetailStatus.Top = cmdHelp.Top + cmdHelp.Height + 7
		' The difference between Height and ClientSize.Height is the border and title bar, added
		' so the client area ends 7 pixels below the status line.
		Me.Height = lblDetailStatus.Top + lblDetailStatus.Height + 7 + (Me.Height - Me.ClientSize.Height)
		' DoEvents lets the new layout paint immediately, but it also processes any other queued
		' input before returning.
		System.Windows.Forms.Application.DoEvents()
	End Sub
	
	''' <summary>
	''' Copies every control value on the page into ValidShip.Chemical and ValidShip.Package.
	''' Package list choices store the selected item's ItemData as the row ID, or 0 when nothing is
	''' selected.
	''' </summary>
	Private Sub SetVars()
		ValidShip.Chemical.InnerQty = txtInnerQty.Value
		If cboInnerPackID.ListIndex >= 0 Then
			ValidShip.Chemical.InnerPackaging_RowID = CStr(cboInnerPackID.ItemData(cboInnerPackID.ListIndex))
		Else
			ValidShip.Chemical.InnerPackaging_RowID = CStr(0)
		End If
        ValidShip.Chemical.Qty = txtQty.Value
		ValidShip.Package.OuterQty = CInt(txtOuterQty.Value)
		If cboOuterPackID.ListIndex >= 0 Then
			ValidShip.Package.OuterPackID = CLng(cboOuterPackID.ItemData(cboOuterPackID.ListIndex))
			ValidShip.Chemical.OuterPackID = ValidShip.Package.OuterPackID
		Else
			ValidShip.Package.OuterPackID = 0
			ValidShip.Chemical.OuterPackID = 0
		End If
        ValidShip.Chemical.UnitsAbbr = cboUnitsAbbr.Text
        ' Built from the stored values, so Qty 5 with units "L" gives "5 L".
        ValidShip.Chemical.QtyAndUnits = ValidShip.Chemical.Qty & " " & ValidShip.Chemical.UnitsAbbr
		' Note the pairing: optAirCargo sets ShipBulk, not a field named after the option.
		ValidShip.Chemical.ShipBulk = optAirCargo.Checked
		ValidShip.Chemical.ShipExc = optShipExc.Checked
		ValidShip.Chemical.ShipNonBulk = optShipNonBulk.Checked
		ValidShip.Package.Weight = txtWeight.Value
		ValidShip.Package.WeightType = cboWeight.Text
		ValidShip.Chemical.Volume = txtVolume.Value
		ValidShip.Chemical.NoRQ = chkNORQ.Checked
		' For RegType 3 or 4 the instruction is cleared first and then taken from the combo paired
		' with the checked ship option, so no checked option or no selection leaves it empty.
		If ValidShip.Shipment.RegType = 3 Or ValidShip.Shipment.RegType = 4 Then
			ValidShip.Chemical.IMOInstruction = ""
			If optShipExc.Checked Then
                If cboPacking.SelectedIndex > -1 Then ValidShip.Chemical.IMOInstruction = cboPacking.Text
            End If
            If optShipNonBulk.Checked Then
                If cboIBC.SelectedIndex > -1 Then ValidShip.Chemical.IMOInstruction = cboIBC.Text
            End If
            If optAirCargo.Checked Then
                If cboTank.SelectedIndex > -1 Then ValidShip.Chemical.IMOInstruction = cboTank.Text
            End If
            ValidShip.Chemical.IMOLTDQTY = optLTDQTY.Checked
			
		End If
		
		ValidShip.Package.OverPacked = chkOverPacked.Checked
        ' An overpack ID is recorded only when Overpacked is ticked and an item is selected;
        ' otherwise it is 0.
        If ValidShip.Package.OverPacked And cboOverPackedID.ListIndex > -1 Then
            ValidShip.Package.OverPackedID = CLng(cboOverPackedID.ItemData(cboOverPackedID.ListIndex))
        Else
            ValidShip.Package.OverPackedID = 0
        End If
        ValidShip.Package.NumOverPacks = CInt(txtNumOverPacks.Value)
		ValidShip.Package.OverPackMarkings = txtOverPackMarkings.Text
        ValidShip.Chemical.Weight = txtChemicalWeight.Value
        ValidShip.Chemical.Rate = txtRate.Value
        ValidShip.Chemical.Charges = txtCharges.Value
		ValidShip.Package.Ship17313 = optShip17313.Checked
		ValidShip.Package.Ship1734 = optShip1734.Checked
		ValidShip.Package.Excepted = optExcepted.Checked
	End Sub
	
	''' <summary>
	''' SetVars runs first so FillPackaging reads the new instruction from ValidShip. The eighth
	''' argument is True only when Excepted shipping is unchecked and RegType is 1 or 2.
	''' cboPacking_Change and cboTank_Change are identical.
	''' </summary>
	Private Sub cboIBC_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboIBC.SelectedIndexChanged
		If Not m_blnLoading Then
			SetVars()
            HazShipment.FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, (Not optShipExc.Checked And (ValidShip.Shipment.RegType = 1 Or ValidShip.Shipment.RegType = 2)), "", 0)
		End If
	End Sub
	
	''' <summary>
	''' Looks up SinglePack for the current company and selected inner pack in the common database.
	''' A single pack forces inner qty to 1 and locks it. In mode 7 it also forces Overpacked on and
	''' disables the checkbox.
	''' </summary>
	Private Sub cboInnerPackID_Change(ByVal UniqueID As Object) Handles cboInnerPackID.Change
		Dim SQL As String
		Dim rs As CommonDBLayer.Arrayset
		
		If Not m_blnLoading Then
			SQL = "SELECT SinglePack FROM InnerPackaging WHERE CompanyID = '" & VB.Replace(Sys.objSecurity.CompanyID, "'", "''") & "' AND InnerPackID = '" & VB.Replace(CStr(cboInnerPackID.ItemData(cboInnerPackID.ListIndex)), "'", "''") & "'"
            If Sys.objCommonDB.OpenArraySet(SQL, rs) Then

                With rs
                    If Not .IsEmptySet Then
                        If (.DefField("SinglePack").Value(-1) <> False) And ValidShip.Shipment.ModeNum = 7 Then
                            chkOverPacked.CheckState = System.Windows.Forms.CheckState.Checked
                            chkOverPacked.Enabled = False
                        Else
                            ' The checkbox is re-enabled only when the chemical does not force
                            ' overpacking, so a forced overpack stays locked after switching
                            ' packs.
                            If ValidShip.Chemical.ForceOverPack = False Then
                                chkOverPacked.Enabled = True
                            End If
                        End If
                        txtInnerQty.Enabled = True
                        If (.DefField("SinglePack").Value(-1) <> False) Then
                            txtInnerQty.Enabled = False
                            txtInnerQty.Value = 1
                        End If
                    End If
                End With
            End If
        End If


    End Sub
	
	Private Sub cboInnerPackID_GotFocus(ByVal UniqueID As Object) Handles cboInnerPackID.GotFocus
		' The status line mirrors the control's tooltip. Update repaints it right away, without handling other messages.
		lblDetailStatus.Text = ToolTip1.GetToolTip(cboInnerPackID)
		lblDetailStatus.Update()
	End Sub
	
	Private Sub cboOuterPackID_GotFocus(ByVal UniqueID As Object) Handles cboOuterPackID.GotFocus
		lblDetailStatus.Text = ToolTip1.GetToolTip(cboOuterPackID)
		lblDetailStatus.Update()
	End Sub
	
	Private Sub cboOverPackedID_GotFocus(ByVal UniqueID As Object) Handles cboOverPackedID.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboOverPackedID)
		lblDetailStatus.Update()
	End Sub
	
	Private Sub cboPacking_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPacking.SelectedIndexChanged
		If Not m_blnLoading Then
			SetVars()
            HazShipment.FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, (Not optShipExc.Checked And (ValidShip.Shipment.RegType = 1 Or ValidShip.Shipment.RegType = 2)), "", 0)
		End If
	End Sub
	
	Private Sub cboTank_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTank.SelectedIndexChanged
		If Not m_blnLoading Then
			SetVars()
            HazShipment.FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, (Not optShipExc.Checked And (ValidShip.Shipment.RegType = 1 Or ValidShip.Shipment.RegType = 2)), "", 0)
		End If
	End Sub
	
	''' <summary>
	''' lblToUnits takes the selected item's ItemData, and the lookup key is the unit text followed
	''' by that value, for example "GAL" and "L" give "GALL". A matching row sets m_dblFactor and
	''' the chemical's multiplier before CheckWeights recomputes. No row leaves the previous factor
	''' in place and skips the recalculation.
	''' </summary>
	Private Sub cboUnitsAbbr_Change(ByVal UniqueID As Object) Handles cboUnitsAbbr.Change
		Dim SQL As String
		Dim rsRates As CommonDBLayer.Arrayset
		
		If Not m_blnLoading Then
            If cboUnitsAbbr.ListIndex >= 0 Then
                lblToUnits.Text = CStr(cboUnitsAbbr.ItemData(cboUnitsAbbr.ListIndex))
            Else
                Exit Sub
            End If

            SQL = "SELECT Factor, RegUnits FROM Conversions WHERE UnitUnit = '" & VB.Replace(cboUnitsAbbr.Text & lblToUnits.Text, "'", "''") & "'"
            If Sys.objHazCommonDB.OpenArraySet(SQL, rsRates) Then

                With rsRates
                    If Not .IsEmptySet Then
                        m_dblFactor = CDbl(.DefField("Factor").Value(-1))
                        ValidShip.Chemical.RegUnits = CStr(.DefField("RegUnits").Value(-1))
                        ValidShip.Chemical.Multiplier = m_dblFactor
                        Call CheckWeights()
                    End If
                End With
            End If
        End If

    End Sub
	
	Private Sub cboUnitsAbbr_GotFocus(ByVal UniqueID As Object) Handles cboUnitsAbbr.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboUnitsAbbr)
        lblDetailStatus.Update()
	End Sub
	
	Private Sub cboWeight_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWeight.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboWeight)
		lblDetailStatus.Update()
	End Sub
	
	Private Sub optExcepted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optExcepted.Click
		If Not m_blnLoading Then
            ' When excepted quantities are refused, all six ship options are restored from
            ' ValidShip. ValidShip still holds the choices from the last SetVars, so the click is
            ' undone.
            If ValidShip.Shipment.RegType = 1 And ValidShip.Chemical.EQValue = "E0" And (Not ValidShip.Chemical.ClassDOT = "7") Then
                MsgBox("Excepted Quantities NOT Allowed for this Material!", MsgBoxStyle.OkOnly)
                optShipExc.Checked = ValidShip.Chemical.ShipExc
                optShipNonBulk.Checked = ValidShip.Chemical.ShipNonBulk
                optAirCargo.Checked = ValidShip.Chemical.ShipBulk
                optShip17313.Checked = ValidShip.Package.Ship17313
                optShip1734.Checked = ValidShip.Package.Ship1734
                optExcepted.Checked = ValidShip.Package.Excepted
            Else
                SetVars()
                ' Loading is forced on around the fill, so combo change events it raises do not
                ' call SetVars and FillPackaging again recursively.
                m_blnLoading = True
                HazShipment.FillPackaging(Sys, cboInnerPackID, cboUnitsAbbr, ValidShip.Chemical.ShippingUnits, cboOuterPackID, ValidShip, True, (Not optShipExc.Checked And (ValidShip.Shipment.RegType = 1 Or ValidShip.Shipment.RegType = 2)), "", 0)
                m_blnLoading = False
            End If
        End If

	End Sub
	
	Private Sub optExcepted_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optExcepted.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(optExcepted)
		lblDetailStatus.Update()
	End Sub
	
	''' <summary>
	''' Re-lays out the form on every click, because overpack controls appear only when the box is
	''' ticked.
	''' </summary>
	Private Sub chkOverPacked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverPacked.Click
		Call SetDefaultScreen()
	End Sub
	
	Private Sub chkOverPacked_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverPacked.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkOverPacked)
		lblDetailStatus.Update()
	End Sub
	
	''' <summary>
	''' BackOne is set before closing; Cancel closes without setting it.
	''' </summary>
	Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
		BackOne = True
		Me.Close()
	End Sub
	
	''' <summary>
	''' The status line is cleared because no tooltip is mirrored for this button.
	''' </summary>
	Private Sub cmdBack_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus
		lblDetailStatus.Text = ""
		lblDetailStatus.Update()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		' The form closes only on Yes; nothing in ValidShip is reset here.
		If MsgBox("Are you Sure You Want to Cancel This Package!", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "Cancel Package") = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

End Class
