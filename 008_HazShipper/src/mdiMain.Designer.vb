<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mdiMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<Global.System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<Global.System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ShortCutStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdTitleCFR As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdCFR As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCFRUPS As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCFRFedEx As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCFRTruck As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdTitleIATA As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdIATA As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdIATAUPS As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdIATAFedEx As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdIATAAirborne As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdTitleIMO As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdIMO As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdCustomers As System.Windows.Forms.ToolStripButton
    Friend WithEvents SOLLETROMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents TestingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdClassification As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdTitleTDG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdTDG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdCFRCOMAT As System.Windows.Forms.ToolStripButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mdiMain))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShortCutStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdTitleCFR = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCFR = New System.Windows.Forms.ToolStripButton()
        Me.cmdCFRUPS = New System.Windows.Forms.ToolStripButton()
        Me.cmdCFRFedEx = New System.Windows.Forms.ToolStripButton()
        Me.cmdCFRTruck = New System.Windows.Forms.ToolStripButton()
        Me.cmdCFRCOMAT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdTitleIATA = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdIATA = New System.Windows.Forms.ToolStripButton()
        Me.cmdIATAUPS = New System.Windows.Forms.ToolStripButton()
        Me.cmdIATAFedEx = New System.Windows.Forms.ToolStripButton()
        Me.cmdIATAAirborne = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdTitleIMO = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdIMO = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdTitleTDG = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdTDG = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCustomers = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdClassification = New System.Windows.Forms.ToolStripButton()
        Me.SOLLETROMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.TestingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ShortCutStrip.SuspendLayout()
        Me.SOLLETROMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShortCutStrip
        '
        Me.ShortCutStrip.Dock = System.Windows.Forms.DockStyle.Left
        Me.ShortCutStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ShortCutStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ShortCutStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdTitleCFR, Me.ToolStripSeparator3, Me.cmdCFR, Me.cmdCFRUPS, Me.cmdCFRFedEx, Me.cmdCFRTruck, Me.cmdCFRCOMAT, Me.ToolStripSeparator4, Me.cmdTitleIATA, Me.ToolStripSeparator5, Me.cmdIATA, Me.cmdIATAUPS, Me.cmdIATAFedEx, Me.cmdIATAAirborne, Me.ToolStripSeparator6, Me.cmdTitleIMO, Me.ToolStripSeparator7, Me.cmdIMO, Me.ToolStripSeparator8, Me.cmdTitleTDG, Me.ToolStripSeparator2, Me.cmdTDG, Me.ToolStripSeparator1, Me.cmdCustomers, Me.ToolStripSeparator9, Me.cmdClassification})
        Me.ShortCutStrip.Location = New System.Drawing.Point(0, 44)
        Me.ShortCutStrip.Name = "ShortCutStrip"
        Me.ShortCutStrip.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.ShortCutStrip.Size = New System.Drawing.Size(193, 1048)
        Me.ShortCutStrip.TabIndex = 8
        Me.ShortCutStrip.Text = "ToolStrip1"
        '
        'cmdTitleCFR
        '
        Me.cmdTitleCFR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdTitleCFR.Image = CType(resources.GetObject("cmdTitleCFR.Image"), System.Drawing.Image)
        Me.cmdTitleCFR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTitleCFR.Name = "cmdTitleCFR"
        Me.cmdTitleCFR.Size = New System.Drawing.Size(186, 36)
        Me.cmdTitleCFR.Text = "CFR (Domestic)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(186, 6)
        '
        'cmdCFR
        '
        Me.cmdCFR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdCFR.Image = CType(resources.GetObject("cmdCFR.Image"), System.Drawing.Image)
        Me.cmdCFR.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCFR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCFR.Name = "cmdCFR"
        Me.cmdCFR.Size = New System.Drawing.Size(186, 36)
        Me.cmdCFR.Text = "Enter a 49-CFR Shipment."
        '
        'cmdCFRUPS
        '
        Me.cmdCFRUPS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdCFRUPS.Image = CType(resources.GetObject("cmdCFRUPS.Image"), System.Drawing.Image)
        Me.cmdCFRUPS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCFRUPS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCFRUPS.Name = "cmdCFRUPS"
        Me.cmdCFRUPS.Size = New System.Drawing.Size(186, 36)
        Me.cmdCFRUPS.Text = "Enter a UPS Shipment for 49-CFR"
        '
        'cmdCFRFedEx
        '
        Me.cmdCFRFedEx.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdCFRFedEx.Image = CType(resources.GetObject("cmdCFRFedEx.Image"), System.Drawing.Image)
        Me.cmdCFRFedEx.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCFRFedEx.ImageTransparentColor = System.Drawing.Color.White
        Me.cmdCFRFedEx.Name = "cmdCFRFedEx"
        Me.cmdCFRFedEx.Size = New System.Drawing.Size(186, 41)
        Me.cmdCFRFedEx.Text = "Enter a FedEx Shipment for 49-CFR."
        '
        'cmdCFRTruck
        '
        Me.cmdCFRTruck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdCFRTruck.Image = CType(resources.GetObject("cmdCFRTruck.Image"), System.Drawing.Image)
        Me.cmdCFRTruck.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCFRTruck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCFRTruck.Name = "cmdCFRTruck"
        Me.cmdCFRTruck.Size = New System.Drawing.Size(186, 36)
        Me.cmdCFRTruck.Text = "Enter a Truck/Highway Shipment for 49-CFR."
        '
        'cmdCFRCOMAT
        '
        Me.cmdCFRCOMAT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdCFRCOMAT.Image = CType(resources.GetObject("cmdCFRCOMAT.Image"), System.Drawing.Image)
        Me.cmdCFRCOMAT.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCFRCOMAT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCFRCOMAT.Name = "cmdCFRCOMAT"
        Me.cmdCFRCOMAT.Size = New System.Drawing.Size(186, 53)
        Me.cmdCFRCOMAT.Text = "VALVIDOR Shipment"
        Me.cmdCFRCOMAT.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(186, 6)
        '
        'cmdTitleIATA
        '
        Me.cmdTitleIATA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdTitleIATA.Image = CType(resources.GetObject("cmdTitleIATA.Image"), System.Drawing.Image)
        Me.cmdTitleIATA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTitleIATA.Name = "cmdTitleIATA"
        Me.cmdTitleIATA.Size = New System.Drawing.Size(186, 36)
        Me.cmdTitleIATA.Text = "International Air"
        Me.cmdTitleIATA.ToolTipText = "International Air"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(186, 6)
        '
        'cmdIATA
        '
        Me.cmdIATA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdIATA.Image = CType(resources.GetObject("cmdIATA.Image"), System.Drawing.Image)
        Me.cmdIATA.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdIATA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdIATA.Name = "cmdIATA"
        Me.cmdIATA.Size = New System.Drawing.Size(186, 36)
        Me.cmdIATA.Text = "Enter an International Air Shipment."
        '
        'cmdIATAUPS
        '
        Me.cmdIATAUPS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdIATAUPS.Image = CType(resources.GetObject("cmdIATAUPS.Image"), System.Drawing.Image)
        Me.cmdIATAUPS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdIATAUPS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdIATAUPS.Name = "cmdIATAUPS"
        Me.cmdIATAUPS.Size = New System.Drawing.Size(186, 36)
        Me.cmdIATAUPS.Text = "Enter a UPS Shipment for International Air."
        '
        'cmdIATAFedEx
        '
        Me.cmdIATAFedEx.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdIATAFedEx.Image = CType(resources.GetObject("cmdIATAFedEx.Image"), System.Drawing.Image)
        Me.cmdIATAFedEx.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdIATAFedEx.ImageTransparentColor = System.Drawing.Color.White
        Me.cmdIATAFedEx.Name = "cmdIATAFedEx"
        Me.cmdIATAFedEx.Size = New System.Drawing.Size(186, 42)
        Me.cmdIATAFedEx.Text = "Enter a FedEx Shipment for International Air."
        '
        'cmdIATAAirborne
        '
        Me.cmdIATAAirborne.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdIATAAirborne.Image = CType(resources.GetObject("cmdIATAAirborne.Image"), System.Drawing.Image)
        Me.cmdIATAAirborne.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdIATAAirborne.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdIATAAirborne.Name = "cmdIATAAirborne"
        Me.cmdIATAAirborne.Size = New System.Drawing.Size(186, 36)
        Me.cmdIATAAirborne.Text = "Enter a DHL Shipment for International Air."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(186, 6)
        '
        'cmdTitleIMO
        '
        Me.cmdTitleIMO.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdTitleIMO.Image = CType(resources.GetObject("cmdTitleIMO.Image"), System.Drawing.Image)
        Me.cmdTitleIMO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTitleIMO.Name = "cmdTitleIMO"
        Me.cmdTitleIMO.Size = New System.Drawing.Size(186, 36)
        Me.cmdTitleIMO.Text = "IMO (Vessel)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(186, 6)
        '
        'cmdIMO
        '
        Me.cmdIMO.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdIMO.Image = CType(resources.GetObject("cmdIMO.Image"), System.Drawing.Image)
        Me.cmdIMO.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdIMO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdIMO.Name = "cmdIMO"
        Me.cmdIMO.Size = New System.Drawing.Size(186, 36)
        Me.cmdIMO.Text = "Enter an IMDG Shipment."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(186, 6)
        '
        'cmdTitleTDG
        '
        Me.cmdTitleTDG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdTitleTDG.Image = CType(resources.GetObject("cmdTitleTDG.Image"), System.Drawing.Image)
        Me.cmdTitleTDG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTitleTDG.Name = "cmdTitleTDG"
        Me.cmdTitleTDG.Size = New System.Drawing.Size(186, 36)
        Me.cmdTitleTDG.Text = "TDG (Canada)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(186, 6)
        '
        'cmdTDG
        '
        Me.cmdTDG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdTDG.Image = CType(resources.GetObject("cmdTDG.Image"), System.Drawing.Image)
        Me.cmdTDG.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdTDG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTDG.Name = "cmdTDG"
        Me.cmdTDG.Size = New System.Drawing.Size(186, 42)
        Me.cmdTDG.Text = "Enter a TDG Shipment."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(186, 6)
        '
        'cmdCustomers
        '
        Me.cmdCustomers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.cmdCustomers.Image = CType(resources.GetObject("cmdCustomers.Image"), System.Drawing.Image)
        Me.cmdCustomers.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmdCustomers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCustomers.Name = "cmdCustomers"
        Me.cmdCustomers.Size = New System.Drawing.Size(186, 36)
        Me.cmdCustomers.Text = "Add/Change Customers."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(186, 6)
        '
        'cmdClassification
        '
        Me.cmdClassification.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdClassification.Image = CType(resources.GetObject("cmdClassification.Image"), System.Drawing.Image)
        Me.cmdClassification.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClassification.Name = "cmdClassification"
        Me.cmdClassification.Size = New System.Drawing.Size(186, 36)
        Me.cmdClassification.Text = "Classification"
        '
        'SOLLETROMenuStrip
        '
        Me.SOLLETROMenuStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.SOLLETROMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestingToolStripMenuItem})
        Me.SOLLETROMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.SOLLETROMenuStrip.Name = "SOLLETROMenuStrip"
        Me.SOLLETROMenuStrip.Padding = New System.Windows.Forms.Padding(12, 4, 0, 4)
        Me.SOLLETROMenuStrip.Size = New System.Drawing.Size(1575, 44)
        Me.SOLLETROMenuStrip.TabIndex = 9
        Me.SOLLETROMenuStrip.Text = "MenuStrip1"
        '
        'TestingToolStripMenuItem
        '
        Me.TestingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestToolStripMenuItem})
        Me.TestingToolStripMenuItem.Name = "TestingToolStripMenuItem"
        Me.TestingToolStripMenuItem.Size = New System.Drawing.Size(100, 36)
        Me.TestingToolStripMenuItem.Text = "testing"
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        Me.TestToolStripMenuItem.Size = New System.Drawing.Size(153, 38)
        Me.TestToolStripMenuItem.Text = "test"
        '
        'Timer1
        '
        Me.Timer1.Interval = 60000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'mdiMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1575, 1092)
        Me.Controls.Add(Me.ShortCutStrip)
        Me.Controls.Add(Me.SOLLETROMenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.SOLLETROMenuStrip
        Me.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.Name = "mdiMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Haz-Shipper"
        Me.ShortCutStrip.ResumeLayout(False)
        Me.ShortCutStrip.PerformLayout()
        Me.SOLLETROMenuStrip.ResumeLayout(False)
        Me.SOLLETROMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
