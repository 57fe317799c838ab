' Shows one wizard step where the user enters lithium battery details for a hazardous shipment,
' working on the shared ValidShip object. Form_Load copies chemical, package and shipment values
' into the controls, and LithiumCaption relabels and locks fields whenever the lithium type
' changes. On Next, GetVars writes the controls back into ValidShip, derives the total quantity,
' and then the form closes with OK2Continue set. Back closes with BackOne set. A confirmed Cancel
' closes without setting either flag.
Imports HazShipperPrintDisp
Imports CyraFen
Imports HazShipperCommonDB
Imports CommonSystem

Public Class frmShipWizLithium
    Public Sys As clsSystem
    ''' <summary>
    ''' Flags read after the form closes: Next sets OK2Continue and Back sets BackOne, while Cancel
    ''' leaves both untouched.
    ''' </summary>
    Public OK2Continue, BackOne As Boolean
    ''' <summary>
    ''' Must be assigned before the form is shown, because Form_Load and cmdHelp dereference it with
    ''' no null check.
    ''' </summary>
    Public ValidShip As clsValidShip
    Private m_blnLoading As Boolean

    ''' <summary>
    ''' Lithium ion cells are rated in watt-hours instead of grams of lithium, so the labels, widths
    ''' and text box positions change together. Ion also forces the secondary option on and locks
    ''' both position options. Choosing metal or alloy unlocks them but does not restore the earlier
    ''' choice.
    ''' </summary>
    Private Sub LithiumCaption()
        If Me.optLithiumIon.Checked Then
            Me.lblLabelGramsCell.Text = "Watt-hour rating in each cell"
            Me.lblLabelGramsBattery.Text = "Watt-hour rating in each battery"
            Me.lblLabelGramsCell.Width = 160
            Me.lblLabelGramsBattery.Width = 160
            Me.txtContentCell.Left = 293
            Me.txtContentBattery.Left = 293
            Me.optPrimary.Enabled = False
            Me.optPrimary.Checked = False
            Me.optSecondary.Enabled = False
            Me.optSecondary.Checked = True
        Else
            Me.lblLabelGramsCell.Text = "Grams of lithium in each cell"
            Me.lblLabelGramsBattery.Text = "Grams lithium in each battery"
            Me.lblLabelGramsCell.Width = 150
            Me.lblLabelGramsBattery.Width = 150
            Me.txtContentCell.Left = 285
            Me.txtContentBattery.Left = 285
            Me.optPrimary.Enabled = True
            Me.optSecondary.Enabled = True
        End If
        ' Lets pending window messages, including repaints of the moved controls, run before
        ' returning.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Each GotFocus handler copies the focused control's tooltip into the status label, and Update
    ''' repaints it at once.
    ''' </summary>
    Private Sub cboNetWeight_GotFocus(sender As Object, e As EventArgs) Handles cboNetWeight.GotFocus
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.cboNetWeight)
        Me.lblDetailStatus.Update()
    End Sub
    Private Sub cboWeight_GotFocus(sender As Object, e As EventArgs) Handles cboWeight.GotFocus
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.cboWeight)
        Me.lblDetailStatus.Update()
    End Sub
    Private Sub cmdBack_Click(sender As Object, e As EventArgs) Handles cmdBack.Click
        Me.BackOne = True
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        If MsgBox("Are you Sure You Want to Cancel This Package!", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Cancel Package") = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        ' Regulation types 1, 3 and 4 share help topic 1063 and type 2 uses 1064; any other value
        ' shows no help.
        If Me.ValidShip.Shipment.RegType = 1 Then
            HelpFile.ShowHelp(Me, ToolTip1, "1063", False, False)
        ElseIf Me.ValidShip.Shipment.RegType = 2 Then
            HelpFile.ShowHelp(Me, ToolTip1, "1064", False, False)
        ElseIf Me.ValidShip.Shipment.RegType = 3 Then
            HelpFile.ShowHelp(Me, ToolTip1, "1063", False, False)
        ElseIf Me.ValidShip.Shipment.RegType = 4 Then
            HelpFile.ShowHelp(Me, ToolTip1, "1063", False, False)
        End If
    End Sub
    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        ' GetVars runs before the flag is set, so the caller sees the edited values in ValidShip
        ' along with OK2Continue.
        Call Me.GetVars()
        Me.OK2Continue = True
        Me.Close()
    End Sub
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The description is appended to the designer text, so the title carries it once for each
        ' load of the form.
        Me.lblTitle.Text = Me.lblTitle.Text & " (" & Me.ValidShip.Shipment.RegDescript & ")"
        Me.OK2Continue = False
        m_blnLoading = True
        Me.lblUNNum.Text = Me.ValidShip.Chemical.UNNum
        Me.lblMaterial.Text = Me.ValidShip.Chemical.Material
        Me.lblClass.Text = HazShipperCommonAll.BuildClass(Me.ValidShip.Chemical.ClassDOT, Me.ValidShip.Chemical.Subsidiary1, Me.ValidShip.Chemical.Subsidiary2)
        Me.lblPkGroup.Text = Me.ValidShip.Chemical.PKGroup
        Me.lblModeDesc.Text = Me.ValidShip.Shipment.ModeDesc
        Me.lblCustomerID.Text = Me.ValidShip.Shipment.CustomerID
        If Me.ValidShip.Chemical.RQ = "RQ" Then Me.lblRQ.Visible = True
        Me.optLithiumMetal.Checked = False
        Me.optLithiumAlloy.Checked = False
        Me.optLithiumIon.Checked = False
        ' Any stored type other than 2 (alloy) or 3 (ion), including 0 for an unset record,
        ' selects lithium metal.
        Select Case Me.ValidShip.Chemical.LithiumType
            Case 2
                Me.optLithiumAlloy.Checked = True
            Case 3
                Me.optLithiumIon.Checked = True
            Case Else
                Me.optLithiumMetal.Checked = True
        End Select
        Me.optPrimary.Checked = False
        Me.optSecondary.Checked = False
        Select Case Me.ValidShip.Chemical.LithiumPosition
            Case 2
                Me.optSecondary.Checked = True
            Case Else
                Me.optPrimary.Checked = True
        End Select
        ' The battery type frame is hidden and the frame below it moves up into its place.
        Me.fraBatteryType.Visible = False
        Me.fraBatteryOther.Top = Me.fraBatteryType.Top
        ' Runs after the position options are loaded, so an ion record always shows secondary
        ' whatever position was stored.
        Call Me.LithiumCaption()
        Me.txtNumCells.Value = Me.ValidShip.Chemical.LithiumCells
        Me.txtContentCell.Value = Me.ValidShip.Chemical.LithiumContentCell
        Me.txtNumBatteries.Value = Me.ValidShip.Chemical.LithiumBatteries
        Me.txtContentBattery.Value = Me.ValidShip.Chemical.LithiumContentBattery
        Me.txtAuth.Text = Me.ValidShip.Chemical.Auth
        Me.chkPrototype.Checked = Me.ValidShip.Chemical.LithiumPrototype
        Me.chkDamaged.Checked = Me.ValidShip.Chemical.LithiumDamaged
        Me.chkLithiumWaste.Checked = Me.ValidShip.Chemical.LithiumWaste
        ' The waste checkbox appears only for non-bulk packing codes "965" or "968".
        Me.chkLithiumWaste.Visible = Me.ValidShip.Chemical.NonBulk = "965" Or Me.ValidShip.Chemical.NonBulk = "968"
        Me.txtWeight.Value = Me.ValidShip.Package.Weight
        Me.cboWeight.Items.Add("lbs")
        Me.cboWeight.Items.Add("kg")
        ' And binds tighter than Or, so kg is chosen when the stored type is "kg", or when it is
        ' blank and RegType is 2. For example, a blank type with RegType 2 gives index 1 (kg), and
        ' a blank type with RegType 1 gives index 0 (lbs).
        Me.cboWeight.SelectedIndex = IIf(Me.ValidShip.Package.WeightType = "kg" Or Len(Trim$(Me.ValidShip.Package.WeightType)) = 0 And Me.ValidShip.Shipment.RegType = 2, 1, 0)
        Me.txtNetWeight.Value = Me.ValidShip.Chemical.NetWeight
        Me.cboNetWeight.Items.Add("lbs")
        Me.cboNetWeight.Items.Add("kg")
        Me.cboNetWeight.SelectedIndex = IIf(Me.ValidShip.Chemical.NetWeightType = "kg" Or Len(Trim$(Me.ValidShip.Chemical.NetWeightType)) = 0 And Me.ValidShip.Shipment.RegType = 2, 1, 0)
        ' The gross weight row shows only for UN3090 or UN3480, and its text box and unit list
        ' follow the label's visibility.
        Me._lblLabel_7.Visible = Me.ValidShip.Chemical.UNNum = "UN3090" Or Me.ValidShip.Chemical.UNNum = "UN3480"
        Me.txtWeight.Visible = Me._lblLabel_7.Visible
        Me.cboWeight.Visible = Me._lblLabel_7.Visible
        ' Net weight fields follow whatever visibility _lblLabel_0 already has, because nothing
        ' here sets it.
        Me.txtNetWeight.Visible = Me._lblLabel_0.Visible
        Me.cboNetWeight.Visible = Me._lblLabel_0.Visible
        If Me._lblLabel_0.Visible Then
            ' UN3481 gets a longer caption, so the label widens and the net weight controls shift
            ' right by 50.
            If Me.ValidShip.Chemical.UNNum = "UN3481" Then
                Me._lblLabel_0.Text = "Battery Net Weight"
                Me._lblLabel_0.Width = 146
                Me.txtNetWeight.Left = 332
                Me.cboNetWeight.Left = 388
            Else
                Me._lblLabel_0.Text = "Net Weight"
                Me._lblLabel_0.Width = 96
                Me.txtNetWeight.Left = 282
                Me.cboNetWeight.Left = 338
            End If
        End If
        Me.optPassenger.Visible = False
        Me.optCargo.Visible = False
        If Me.ValidShip.Shipment.RegType = 2 Then
            Me.optPassenger.Visible = True
            Me.optCargo.Visible = True
            ' Passenger is checked when non-bulk is set or when neither flag is set, so a new
            ' record defaults to passenger.
            Me.optPassenger.Checked = Me.ValidShip.Chemical.ShipNonBulk Or Not Me.ValidShip.Chemical.ShipBulk And Not Me.ValidShip.Chemical.ShipNonBulk
            Me.optCargo.Checked = Me.ValidShip.Chemical.ShipBulk
        End If
        m_blnLoading = False
    End Sub
    Private Sub GetVars()
        ' If no type option is checked, LithiumType keeps its previous value.
        If Me.optLithiumMetal.Checked Then
            Me.ValidShip.Chemical.LithiumType = 1
        ElseIf Me.optLithiumAlloy.Checked Then
            Me.ValidShip.Chemical.LithiumType = 2
        ElseIf Me.optLithiumIon.Checked Then
            Me.ValidShip.Chemical.LithiumType = 3
        End If
        Me.ValidShip.Chemical.LithiumPosition = 0
        ' CInt rounds to even, so 2.5 cells becomes 2 and 3.5 becomes 4.
        Me.ValidShip.Chemical.LithiumCells = CInt(Me.txtNumCells.Value)
        Me.ValidShip.Chemical.LithiumContentCell = Me.txtContentCell.Value
        Me.ValidShip.Chemical.LithiumBatteries = CInt(Me.txtNumBatteries.Value)
        Me.ValidShip.Chemical.LithiumContentBattery = Me.txtContentBattery.Value
        Me.ValidShip.Chemical.Auth = Me.txtAuth.Text
        Me.ValidShip.Chemical.LithiumPrototype = Me.chkPrototype.Checked
        Me.ValidShip.Chemical.LithiumDamaged = Me.chkDamaged.Checked
        Me.ValidShip.Chemical.LithiumWaste = Me.chkLithiumWaste.Checked
        Me.ValidShip.Chemical.NetWeight = Me.txtNetWeight.Value
        Me.ValidShip.Chemical.NetWeightType = Me.cboNetWeight.Text
        ' The net weight is written to both the chemical and the package, so later steps read the
        ' same value from either.
        Me.ValidShip.Package.NetWeight = Me.txtNetWeight.Value
        Me.ValidShip.Package.NetWeightType = Me.cboNetWeight.Text
        ' When the gross weight field is hidden, package weight is raised to the net weight only
        ' if it is not already larger. The comparison ignores units: weight 0 with net 5 kg
        ' becomes 5 kg, but 12 lbs against net 5 kg stays 12 lbs.
        If Not Me.txtWeight.Visible Then
            If Me.ValidShip.Package.Weight <= Me.ValidShip.Package.NetWeight Then
                Me.ValidShip.Package.Weight = Me.ValidShip.Package.NetWeight
                Me.ValidShip.Package.WeightType = Me.ValidShip.Package.NetWeightType
            End If
        Else
            Me.ValidShip.Package.Weight = Me.txtWeight.Value
            Me.ValidShip.Package.WeightType = Me.cboWeight.Text
        End If
        Me.ValidShip.Chemical.InnerQty = 1
        ' Total quantity is cells times per-cell content plus batteries times per-battery content.
        ' For example, 4 cells at 2.5 and 2 batteries at 10 give 4×2.5 + 2×10 = 30, stored with
        ' unit "G".
        Me.ValidShip.Chemical.Qty = Me.ValidShip.Chemical.LithiumCells * Me.ValidShip.Chemical.LithiumContentCell + Me.ValidShip.Chemical.LithiumBatteries * Me.ValidShip.Chemical.LithiumContentBattery
        Me.ValidShip.Chemical.UnitsAbbr = "G"
        ' For RegType 2, the passenger and cargo choice is stored in the non-bulk and bulk flags,
        ' and the exception flag is cleared.
        If Me.ValidShip.Shipment.RegType = 2 Then
            Me.ValidShip.Chemical.ShipExc = False
            Me.ValidShip.Chemical.ShipNonBulk = Me.optPassenger.Checked
            Me.ValidShip.Chemical.ShipBulk = Me.optCargo.Checked
        End If
    End Sub
    ''' <summary>
    ''' Each lithium type option reapplies the captions and position locks as soon as it is clicked.
    ''' </summary>
    Private Sub optLithiumAlloy_Click(sender As Object, e As EventArgs) Handles optLithiumAlloy.Click
        Call Me.LithiumCaption()
    End Sub
    Private Sub optLithiumIon_Click(sender As Object, e As EventArgs) Handles optLithiumIon.Click
        Call Me.LithiumCaption()
    End Sub
    Private Sub optLithiumMetal_Click(sender As Object, e As EventArgs) Handles optLithiumMetal.Click
        Call Me.LithiumCaption()
    End Sub
    Private Sub txtNetWeight_GotFocus(UniquID As Object) Handles txtNetWeight.GotFocus
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.txtNetWeight)
        Me.lblDetailStatus.Update()
    End Sub
    Private Sub txtWeight_GotFocus(UniquID As Object) Handles txtWeight.GotFocus
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.txtWeight)
        Me.lblDetailStatus.Update()
    End Sub
End Class
