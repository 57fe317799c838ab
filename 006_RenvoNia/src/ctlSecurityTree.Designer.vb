<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlSecurityTree
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node0")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlSecurityTree))
        Me.treeSecurity = New System.Windows.Forms.TreeView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.toolAddChildNode = New System.Windows.Forms.ToolStripSplitButton()
        Me.mnuAddChildNode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddRootNode = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolOpenNode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolModifyGroups = New System.Windows.Forms.ToolStripButton()
        Me.toolDeleteNode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'treeSecurity
        '
        Me.treeSecurity.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeSecurity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeSecurity.Location = New System.Drawing.Point(15, 40)
        Me.treeSecurity.Name = "treeSecurity"
        TreeNode1.Name = "Node0"
        TreeNode1.Text = "Node0"
        Me.treeSecurity.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.treeSecurity.Size = New System.Drawing.Size(473, 301)
        Me.treeSecurity.TabIndex = 2
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolAddChildNode, Me.toolOpenNode, Me.ToolStripSeparator1, Me.toolModifyGroups, Me.toolDeleteNode, Me.ToolStripSeparator2, Me.toolExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(507, 29)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'toolAddChildNode
        '
        Me.toolAddChildNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolAddChildNode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddChildNode, Me.mnuAddRootNode})
        Me.toolAddChildNode.Image = CType(resources.GetObject("toolAddChildNode.Image"), System.Drawing.Image)
        Me.toolAddChildNode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolAddChildNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAddChildNode.Name = "toolAddChildNode"
        Me.toolAddChildNode.Size = New System.Drawing.Size(32, 26)
        Me.toolAddChildNode.ToolTipText = "Add Child Node"
        '
        'mnuAddChildNode
        '
        Me.mnuAddChildNode.Name = "mnuAddChildNode"
        Me.mnuAddChildNode.Size = New System.Drawing.Size(159, 22)
        Me.mnuAddChildNode.Text = "Add Child Node"
        Me.mnuAddChildNode.ToolTipText = "Add Child Node"
        '
        'mnuAddRootNode
        '
        Me.mnuAddRootNode.Name = "mnuAddRootNode"
        Me.mnuAddRootNode.Size = New System.Drawing.Size(159, 22)
        Me.mnuAddRootNode.Text = "Add Root Node"
        Me.mnuAddRootNode.ToolTipText = "Add Root Node"
        '
        'toolOpenNode
        '
        Me.toolOpenNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolOpenNode.Image = CType(resources.GetObject("toolOpenNode.Image"), System.Drawing.Image)
        Me.toolOpenNode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolOpenNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolOpenNode.Name = "toolOpenNode"
        Me.toolOpenNode.Size = New System.Drawing.Size(23, 26)
        Me.toolOpenNode.ToolTipText = "Open Node"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 29)
        '
        'toolModifyGroups
        '
        Me.toolModifyGroups.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolModifyGroups.Image = CType(resources.GetObject("toolModifyGroups.Image"), System.Drawing.Image)
        Me.toolModifyGroups.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolModifyGroups.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolModifyGroups.Name = "toolModifyGroups"
        Me.toolModifyGroups.Size = New System.Drawing.Size(23, 26)
        Me.toolModifyGroups.ToolTipText = "Modify Groups"
        '
        'toolDeleteNode
        '
        Me.toolDeleteNode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolDeleteNode.Image = CType(resources.GetObject("toolDeleteNode.Image"), System.Drawing.Image)
        Me.toolDeleteNode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolDeleteNode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolDeleteNode.Name = "toolDeleteNode"
        Me.toolDeleteNode.Size = New System.Drawing.Size(23, 26)
        Me.toolDeleteNode.ToolTipText = "Delete Node"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
        '
        'toolExit
        '
        Me.toolExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolExit.Image = CType(resources.GetObject("toolExit.Image"), System.Drawing.Image)
        Me.toolExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExit.Name = "toolExit"
        Me.toolExit.Size = New System.Drawing.Size(26, 26)
        Me.toolExit.ToolTipText = "Exit"
        '
        'ctlSecurityTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.treeSecurity)
        Me.Name = "ctlSecurityTree"
        Me.Size = New System.Drawing.Size(507, 365)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents treeSecurity As System.Windows.Forms.TreeView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents toolAddChildNode As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents mnuAddChildNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddRootNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolOpenNode As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolModifyGroups As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolDeleteNode As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolExit As System.Windows.Forms.ToolStripButton

End Class
