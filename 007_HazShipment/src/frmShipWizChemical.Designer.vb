<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizChemical
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents cboUNNum As CyleNix.ctlComboBox
	Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdBack As System.Windows.Forms.Button
    Public WithEvents chkAddSample As System.Windows.Forms.CheckBox
    Public WithEvents chkHazardousWaste As System.Windows.Forms.CheckBox
    Public WithEvents chkAddMixture As System.Windows.Forms.CheckBox
    Public WithEvents chkAddSolution As System.Windows.Forms.CheckBox
    Public WithEvents chkAddExemptions As System.Windows.Forms.CheckBox
    Public WithEvents chkShipMarine As System.Windows.Forms.CheckBox
    Public WithEvents chkAddLTDQTYRadioActive As System.Windows.Forms.CheckBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
	Public WithEvents lblModeDesc As System.Windows.Forms.Label
	Public WithEvents lblCustomerID As System.Windows.Forms.Label
	Public WithEvents cmdUNNum As System.Windows.Forms.Button
	Public WithEvents txtUNNum As CyleNix.ctlTextBox
    Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents fraPannel As System.Windows.Forms.GroupBox
    Public WithEvents lblDemo As System.Windows.Forms.Label
	Public WithEvents lblDetailStatus As System.Windows.Forms.Label
	Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents flxHazMat As System.Windows.Forms.DataGridView
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chk173_301 As System.Windows.Forms.CheckBox
    Public WithEvents chkNOS As System.Windows.Forms.CheckBox
    Public WithEvents chkPreApproval As System.Windows.Forms.CheckBox
    Public WithEvents chkReverseLogistics As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizChemical))
        Me.cboUNNum = New CyleNix.ctlComboBox
        Me._lblLabel_4 = New System.Windows.Forms.Label
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.chkAddSample = New System.Windows.Forms.CheckBox
        Me.chkHazardousWaste = New System.Windows.Forms.CheckBox
        Me.chkAddMixture = New System.Windows.Forms.CheckBox
        Me.chkAddSolution = New System.Windows.Forms.CheckBox
        Me.chkAddExemptions = New System.Windows.Forms.CheckBox
        Me.chkShipMarine = New System.Windows.Forms.CheckBox
        Me.chkAddLTDQTYRadioActive = New System.Windows.Forms.CheckBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me._lblLabel_3 = New System.Windows.Forms.Label
        Me.lblModeDesc = New System.Windows.Forms.Label
        Me.lblCustomerID = New System.Windows.Forms.Label
        Me.cmdUNNum = New System.Windows.Forms.Button
        Me.txtUNNum = New CyleNix.ctlTextBox
        Me.cmdNext = New System.Windows.Forms.Button
        Me.fraPannel = New System.Windows.Forms.GroupBox
        Me.lblDemo = New System.Windows.Forms.Label
        Me.lblDetailStatus = New System.Windows.Forms.Label
        Me._lblLabel_1 = New System.Windows.Forms.Label
        Me._lblLabel_0 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.flxHazMat = New System.Windows.Forms.DataGridView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk173_301 = New System.Windows.Forms.CheckBox
        Me.chkNOS = New System.Windows.Forms.CheckBox
        Me.chkPreApproval = New System.Windows.Forms.CheckBox
        Me.chkReverseLogistics = New System.Windows.Forms.CheckBox
        Me.fraPannel.SuspendLayout()
        CType(Me.flxHazMat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboUNNum
        '
        Me.cboUNNum.AutoSearch = CyleNix.clsControls.AutoSearchType.asNone
        Me.cboUNNum.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboUNNum.BackColorFixed = System.Drawing.Color.Empty
        Me.cboUNNum.BackColorSel = System.Drawing.Color.Empty
        Me.cboUNNum.BranchCol = 0
        Me.cboUNNum.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.algGeneral}
        Me.cboUNNum.ColDelim = ""
        Me.cboUNNum.Cols = 1
        Me.cboUNNum.ColWidths = Nothing
        Me.cboUNNum.DataSource = CType(resources.GetObject("cboUNNum.DataSource"), Object)
        Me.cboUNNum.FocusSelect = True
        Me.cboUNNum.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboUNNum.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboUNNum.ForeColorSel = System.Drawing.Color.Empty
        Me.cboUNNum.HeaderText = Nothing
        Me.cboUNNum.ListBoxHeight = 0
        Me.cboUNNum.ListBoxWidth = 0
        Me.cboUNNum.ListIndex = -1
        Me.cboUNNum.Location = New System.Drawing.Point(400, 138)
        Me.cboUNNum.Margin = New System.Windows.Forms.Padding(12)
        Me.cboUNNum.MaxLength = 0
        Me.cboUNNum.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboUNNum.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboUNNum.Name = "cboUNNum"
        Me.cboUNNum.RowHiLite = False
        Me.cboUNNum.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboUNNum.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.sbNone
        Me.cboUNNum.ShowColumnHeader = True
        Me.cboUNNum.Size = New System.Drawing.Size(426, 33)
        Me.cboUNNum.Style = CyleNix.ctlComboBox.StyleType.sDropDown
        Me.cboUNNum.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.cboUNNum, "Select the Material to Ship.")
        Me.cboUNNum.ToolTip = ""
        Me.cboUNNum.ValueCol = 0
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.AutoSize = True
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(272, 46)
        Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(66, 26)
        Me._lblLabel_4.TabIndex = 21
        Me._lblLabel_4.Text = "Mode"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(12, 632)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 11
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Click to display help for this screen.")
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(367, 632)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(146, 50)
        Me.cmdBack.TabIndex = 12
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Go back to the beginning shipments screen.")
        '
        'chkAddSample
        '
        Me.chkAddSample.BackColor = System.Drawing.SystemColors.Control
        Me.chkAddSample.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAddSample.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddSample.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddSample.Location = New System.Drawing.Point(10, 482)
        Me.chkAddSample.Margin = New System.Windows.Forms.Padding(6)
        Me.chkAddSample.Name = "chkAddSample"
        Me.chkAddSample.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddSample.Size = New System.Drawing.Size(426, 34)
        Me.chkAddSample.TabIndex = 6
        Me.chkAddSample.Tag = ""
        Me.chkAddSample.Text = "Add Sample to Proper Shipping Name?"
        Me.ToolTip1.SetToolTip(Me.chkAddSample, "Add the Word ""Sample"" to the Proper Shipping Name.")
        Me.chkAddSample.UseVisualStyleBackColor = False
        '
        'chkHazardousWaste
        '
        Me.chkHazardousWaste.BackColor = System.Drawing.SystemColors.Control
        Me.chkHazardousWaste.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHazardousWaste.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHazardousWaste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHazardousWaste.Location = New System.Drawing.Point(10, 446)
        Me.chkHazardousWaste.Margin = New System.Windows.Forms.Padding(6)
        Me.chkHazardousWaste.Name = "chkHazardousWaste"
        Me.chkHazardousWaste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHazardousWaste.Size = New System.Drawing.Size(414, 32)
        Me.chkHazardousWaste.TabIndex = 4
        Me.chkHazardousWaste.Tag = ""
        Me.chkHazardousWaste.Text = "Is This Material a Hazardous Waste?"
        Me.ToolTip1.SetToolTip(Me.chkHazardousWaste, "Indicates if this Material is a Hazardous Waste and will put the word ""Waste"" in " & _
                "front of the Proper Shipping Name.")
        Me.chkHazardousWaste.UseVisualStyleBackColor = False
        '
        'chkAddMixture
        '
        Me.chkAddMixture.BackColor = System.Drawing.SystemColors.Control
        Me.chkAddMixture.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAddMixture.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddMixture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddMixture.Location = New System.Drawing.Point(638, 410)
        Me.chkAddMixture.Margin = New System.Windows.Forms.Padding(6)
        Me.chkAddMixture.Name = "chkAddMixture"
        Me.chkAddMixture.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddMixture.Size = New System.Drawing.Size(426, 34)
        Me.chkAddMixture.TabIndex = 3
        Me.chkAddMixture.Text = "Add Mixture to Proper Shipping Name?"
        Me.ToolTip1.SetToolTip(Me.chkAddMixture, "Add the Word ""Mixture"" to the Proper Shipping Name.")
        Me.chkAddMixture.UseVisualStyleBackColor = False
        '
        'chkAddSolution
        '
        Me.chkAddSolution.BackColor = System.Drawing.SystemColors.Control
        Me.chkAddSolution.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAddSolution.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddSolution.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddSolution.Location = New System.Drawing.Point(10, 410)
        Me.chkAddSolution.Margin = New System.Windows.Forms.Padding(6)
        Me.chkAddSolution.Name = "chkAddSolution"
        Me.chkAddSolution.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddSolution.Size = New System.Drawing.Size(430, 34)
        Me.chkAddSolution.TabIndex = 2
        Me.chkAddSolution.Tag = ""
        Me.chkAddSolution.Text = "Add Solution to Proper Shipping Name?"
        Me.ToolTip1.SetToolTip(Me.chkAddSolution, "Add the Word ""Solution"" to the Proper Shipping Name.")
        Me.chkAddSolution.UseVisualStyleBackColor = False
        '
        'chkAddExemptions
        '
        Me.chkAddExemptions.BackColor = System.Drawing.SystemColors.Control
        Me.chkAddExemptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAddExemptions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddExemptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddExemptions.Location = New System.Drawing.Point(638, 446)
        Me.chkAddExemptions.Margin = New System.Windows.Forms.Padding(6)
        Me.chkAddExemptions.Name = "chkAddExemptions"
        Me.chkAddExemptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddExemptions.Size = New System.Drawing.Size(414, 32)
        Me.chkAddExemptions.TabIndex = 5
        Me.chkAddExemptions.Text = "Additional Exemptions?"
        Me.ToolTip1.SetToolTip(Me.chkAddExemptions, "Indicates if there are an addtional Authorizations, Approvals or Exemptions?")
        Me.chkAddExemptions.UseVisualStyleBackColor = False
        '
        'chkShipMarine
        '
        Me.chkShipMarine.BackColor = System.Drawing.SystemColors.Control
        Me.chkShipMarine.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShipMarine.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShipMarine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShipMarine.Location = New System.Drawing.Point(10, 550)
        Me.chkShipMarine.Margin = New System.Windows.Forms.Padding(6)
        Me.chkShipMarine.Name = "chkShipMarine"
        Me.chkShipMarine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShipMarine.Size = New System.Drawing.Size(850, 32)
        Me.chkShipMarine.TabIndex = 9
        Me.chkShipMarine.Text = "Is This Material a Marine Pollutant?"
        Me.ToolTip1.SetToolTip(Me.chkShipMarine, "Indicates if this Material is a Marine Pollutant.")
        Me.chkShipMarine.UseVisualStyleBackColor = False
        '
        'chkAddLTDQTYRadioActive
        '
        Me.chkAddLTDQTYRadioActive.BackColor = System.Drawing.SystemColors.Control
        Me.chkAddLTDQTYRadioActive.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAddLTDQTYRadioActive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddLTDQTYRadioActive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddLTDQTYRadioActive.Location = New System.Drawing.Point(638, 446)
        Me.chkAddLTDQTYRadioActive.Margin = New System.Windows.Forms.Padding(6)
        Me.chkAddLTDQTYRadioActive.Name = "chkAddLTDQTYRadioActive"
        Me.chkAddLTDQTYRadioActive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAddLTDQTYRadioActive.Size = New System.Drawing.Size(410, 32)
        Me.chkAddLTDQTYRadioActive.TabIndex = 5
        Me.chkAddLTDQTYRadioActive.Text = "Add LTD QTY Radioactive Material?"
        Me.ToolTip1.SetToolTip(Me.chkAddLTDQTYRadioActive, "Add ""Limited quantity radioactive material"" to the basic description.")
        Me.chkAddLTDQTYRadioActive.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(527, 632)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 50)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the shipment creation process.")
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.AutoSize = True
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(14, 46)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(107, 26)
        Me._lblLabel_3.TabIndex = 20
        Me._lblLabel_3.Text = "Customer"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblModeDesc
        '
        Me.lblModeDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblModeDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModeDesc.Location = New System.Drawing.Point(360, 48)
        Me.lblModeDesc.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblModeDesc.Name = "lblModeDesc"
        Me.lblModeDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModeDesc.Size = New System.Drawing.Size(330, 26)
        Me.lblModeDesc.TabIndex = 19
        Me.lblModeDesc.Text = "Mode Description"
        '
        'lblCustomerID
        '
        Me.lblCustomerID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustomerID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerID.Location = New System.Drawing.Point(128, 46)
        Me.lblCustomerID.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerID.Size = New System.Drawing.Size(130, 26)
        Me.lblCustomerID.TabIndex = 18
        Me.lblCustomerID.Text = "Customer"
        '
        'cmdUNNum
        '
        Me.cmdUNNum.Image = CType(resources.GetObject("cmdUNNum.Image"), System.Drawing.Image)
        Me.cmdUNNum.Location = New System.Drawing.Point(772, 138)
        Me.cmdUNNum.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdUNNum.Name = "cmdUNNum"
        Me.cmdUNNum.Size = New System.Drawing.Size(50, 40)
        Me.cmdUNNum.TabIndex = 25
        '
        'txtUNNum
        '
        Me.txtUNNum.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtUNNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUNNum.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csNone
        Me.txtUNNum.CharacterTable = ""
        Me.txtUNNum.FillChar = "_"
        Me.txtUNNum.FocusSelect = False
        Me.txtUNNum.Location = New System.Drawing.Point(400, 138)
        Me.txtUNNum.Margin = New System.Windows.Forms.Padding(12)
        Me.txtUNNum.Mask = ""
        Me.txtUNNum.MaskChars = Nothing
        Me.txtUNNum.MaxCharacters = 0
        Me.txtUNNum.MaxLength = 0
        Me.txtUNNum.MultiLine = False
        Me.txtUNNum.Name = "txtUNNum"
        Me.txtUNNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtUNNum.SelLength = 0
        Me.txtUNNum.SelStart = 0
        Me.txtUNNum.SelText = ""
        Me.txtUNNum.Size = New System.Drawing.Size(370, 64)
        Me.txtUNNum.TabIndex = 0
        Me.txtUNNum.Tag = "0"
        Me.txtUNNum.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtUNNum.TextLength = 0
        Me.txtUNNum.TextRaw = ""
        Me.txtUNNum.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtUNNum, "Select the Material to Ship.")
        Me.txtUNNum.UseFillChar = False
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(687, 632)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(146, 50)
        Me.cmdNext.TabIndex = 14
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the next screen for this material.")
        '
        'fraPannel
        '
        Me.fraPannel.Controls.Add(Me._lblLabel_4)
        Me.fraPannel.Controls.Add(Me._lblLabel_3)
        Me.fraPannel.Controls.Add(Me.lblModeDesc)
        Me.fraPannel.Controls.Add(Me.lblCustomerID)
        Me.fraPannel.Location = New System.Drawing.Point(2, -8)
        Me.fraPannel.Margin = New System.Windows.Forms.Padding(6)
        Me.fraPannel.Name = "fraPannel"
        Me.fraPannel.Padding = New System.Windows.Forms.Padding(6)
        Me.fraPannel.Size = New System.Drawing.Size(1092, 84)
        Me.fraPannel.TabIndex = 39
        Me.fraPannel.TabStop = False
        '
        'lblDemo
        '
        Me.lblDemo.BackColor = System.Drawing.SystemColors.Control
        Me.lblDemo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemo.ForeColor = System.Drawing.Color.Red
        Me.lblDemo.Location = New System.Drawing.Point(360, 110)
        Me.lblDemo.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemo.Size = New System.Drawing.Size(506, 26)
        Me.lblDemo.TabIndex = 43
        Me.lblDemo.Text = "(all materials will be available with full activation)"
        Me.lblDemo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailStatus.Location = New System.Drawing.Point(12, 696)
        Me.lblDetailStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(1082, 34)
        Me.lblDetailStatus.TabIndex = 42
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(416, 188)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(266, 26)
        Me._lblLabel_1.TabIndex = 41
        Me._lblLabel_1.Tag = "1"
        Me._lblLabel_1.Text = "Select Unique Chemical"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.AutoSize = True
        Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.Location = New System.Drawing.Point(152, 146)
        Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(248, 25)
        Me._lblLabel_0.TabIndex = 40
        Me._lblLabel_0.Tag = "0"
        Me._lblLabel_0.Text = "UN ID# or PSN or Class"
        Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(128, 74)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(848, 40)
        Me.lblTitle.TabIndex = 38
        Me.lblTitle.Text = "Select Material to Ship"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'flxHazMat
        '
        Me.flxHazMat.AllowUserToAddRows = False
        Me.flxHazMat.AllowUserToDeleteRows = False
        Me.flxHazMat.AllowUserToResizeRows = False
        Me.flxHazMat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flxHazMat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxHazMat.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxHazMat.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.flxHazMat.Location = New System.Drawing.Point(16, 220)
        Me.flxHazMat.Margin = New System.Windows.Forms.Padding(6)
        Me.flxHazMat.MultiSelect = False
        Me.flxHazMat.Name = "flxHazMat"
        Me.flxHazMat.RowHeadersWidth = 10
        Me.flxHazMat.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxHazMat.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxHazMat.ShowEditingIcon = False
        Me.flxHazMat.Size = New System.Drawing.Size(1078, 182)
        Me.flxHazMat.TabIndex = 44
        Me.flxHazMat.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.flxHazMat, "Select (highlight) a Unique Chemical.")
        '
        'chk173_301
        '
        Me.chk173_301.BackColor = System.Drawing.SystemColors.Control
        Me.chk173_301.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk173_301.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk173_301.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_301.Location = New System.Drawing.Point(638, 482)
        Me.chk173_301.Margin = New System.Windows.Forms.Padding(6)
        Me.chk173_301.Name = "chk173_301"
        Me.chk173_301.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk173_301.Size = New System.Drawing.Size(414, 34)
        Me.chk173_301.TabIndex = 7
        Me.chk173_301.Text = "Shipping via 173.301(a)(9) cylinders?"
        Me.ToolTip1.SetToolTip(Me.chk173_301, "Shipping via 173.301(a)(9) using cylinders 2P, 2Q, 3E, 3HT, 4BA, 4D, 4DS, or 39.")
        Me.chk173_301.UseVisualStyleBackColor = False
        Me.chk173_301.Visible = False
        '
        'chkNOS
        '
        Me.chkNOS.BackColor = System.Drawing.SystemColors.Control
        Me.chkNOS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNOS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNOS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNOS.Location = New System.Drawing.Point(10, 514)
        Me.chkNOS.Margin = New System.Windows.Forms.Padding(6)
        Me.chkNOS.Name = "chkNOS"
        Me.chkNOS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNOS.Size = New System.Drawing.Size(836, 34)
        Me.chkNOS.TabIndex = 8
        Me.chkNOS.Tag = ""
        Me.chkNOS.Text = "Is the Hazardous Substance NOT identified in the Proper Shipping Name."
        Me.ToolTip1.SetToolTip(Me.chkNOS, "Indicates if this Material is a Reportable Quantity.")
        Me.chkNOS.UseVisualStyleBackColor = False
        '
        'chkPreApproval
        '
        Me.chkPreApproval.BackColor = System.Drawing.SystemColors.Control
        Me.chkPreApproval.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPreApproval.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPreApproval.ForeColor = System.Drawing.Color.Red
        Me.chkPreApproval.Location = New System.Drawing.Point(10, 586)
        Me.chkPreApproval.Margin = New System.Windows.Forms.Padding(6)
        Me.chkPreApproval.Name = "chkPreApproval"
        Me.chkPreApproval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPreApproval.Size = New System.Drawing.Size(660, 34)
        Me.chkPreApproval.TabIndex = 10
        Me.chkPreApproval.Text = "I have obtained Pre-Approval from UPS to Ship this Material?"
        Me.ToolTip1.SetToolTip(Me.chkPreApproval, "Pre-Approval is required to ship this material by UPS.")
        Me.chkPreApproval.UseVisualStyleBackColor = False
        '
        'chkReverseLogistics
        '
        Me.chkReverseLogistics.BackColor = System.Drawing.SystemColors.Control
        Me.chkReverseLogistics.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReverseLogistics.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReverseLogistics.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReverseLogistics.Location = New System.Drawing.Point(10, 586)
        Me.chkReverseLogistics.Margin = New System.Windows.Forms.Padding(6)
        Me.chkReverseLogistics.Name = "chkReverseLogistics"
        Me.chkReverseLogistics.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkReverseLogistics.Size = New System.Drawing.Size(824, 32)
        Me.chkReverseLogistics.TabIndex = 10
        Me.chkReverseLogistics.Text = "Transported using Reverse Logistics (173.157)?"
        Me.ToolTip1.SetToolTip(Me.chkReverseLogistics, "Transported using Reverse Logistics (173.157)?")
        Me.chkReverseLogistics.UseVisualStyleBackColor = False
        '
        'frmShipWizChemical
        '
        Me.AcceptButton = Me.cmdNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1109, 750)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkReverseLogistics)
        Me.Controls.Add(Me.chkPreApproval)
        Me.Controls.Add(Me.chk173_301)
        Me.Controls.Add(Me.flxHazMat)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.chkAddSample)
        Me.Controls.Add(Me.chkHazardousWaste)
        Me.Controls.Add(Me.chkAddMixture)
        Me.Controls.Add(Me.chkAddSolution)
        Me.Controls.Add(Me.cmdUNNum)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.fraPannel)
        Me.Controls.Add(Me.chkAddExemptions)
        Me.Controls.Add(Me.chkAddLTDQTYRadioActive)
        Me.Controls.Add(Me.lblDemo)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me._lblLabel_1)
        Me.Controls.Add(Me._lblLabel_0)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cboUNNum)
        Me.Controls.Add(Me.txtUNNum)
        Me.Controls.Add(Me.chkShipMarine)
        Me.Controls.Add(Me.chkNOS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "frmShipWizChemical"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.fraPannel.ResumeLayout(False)
        Me.fraPannel.PerformLayout()
        CType(Me.flxHazMat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
