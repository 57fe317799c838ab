<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlSearch))
        Me.picSearchType = New System.Windows.Forms.Panel()
        Me.optUnion = New System.Windows.Forms.RadioButton()
        Me.optInterSection = New System.Windows.Forms.RadioButton()
        Me.lblTypeOfSearch = New System.Windows.Forms.Label()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.lblExactSearch = New System.Windows.Forms.Label()
        Me.txtSearchAll = New System.Windows.Forms.TextBox()
        Me.lblSearchAll = New System.Windows.Forms.Label()
        Me.txtMaxRows = New System.Windows.Forms.TextBox()
        Me.lblMaxRows = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.picSearchType.SuspendLayout()
        Me.SuspendLayout()
        '
        'picSearchType
        '
        Me.picSearchType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSearchType.Controls.Add(Me.optUnion)
        Me.picSearchType.Controls.Add(Me.optInterSection)
        Me.picSearchType.Location = New System.Drawing.Point(2, 75)
        Me.picSearchType.Name = "picSearchType"
        Me.picSearchType.Size = New System.Drawing.Size(196, 41)
        Me.picSearchType.TabIndex = 30
        '
        'optUnion
        '
        Me.optUnion.AutoSize = True
        Me.optUnion.Location = New System.Drawing.Point(3, 19)
        Me.optUnion.Name = "optUnion"
        Me.optUnion.Size = New System.Drawing.Size(191, 17)
        Me.optUnion.TabIndex = 18
        Me.optUnion.Text = "Can Match any of Specified Criteria"
        Me.optUnion.UseVisualStyleBackColor = True
        '
        'optInterSection
        '
        Me.optInterSection.AutoSize = True
        Me.optInterSection.Checked = True
        Me.optInterSection.Location = New System.Drawing.Point(3, 2)
        Me.optInterSection.Name = "optInterSection"
        Me.optInterSection.Size = New System.Drawing.Size(177, 17)
        Me.optInterSection.TabIndex = 17
        Me.optInterSection.TabStop = True
        Me.optInterSection.Text = "Must Match All Specified Criteria"
        Me.optInterSection.UseVisualStyleBackColor = True
        '
        'lblTypeOfSearch
        '
        Me.lblTypeOfSearch.AutoSize = True
        Me.lblTypeOfSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeOfSearch.Location = New System.Drawing.Point(437, 5)
        Me.lblTypeOfSearch.Name = "lblTypeOfSearch"
        Me.lblTypeOfSearch.Size = New System.Drawing.Size(94, 13)
        Me.lblTypeOfSearch.TabIndex = 28
        Me.lblTypeOfSearch.Text = "Type of Search"
        '
        'lblRange
        '
        Me.lblRange.AutoSize = True
        Me.lblRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange.Location = New System.Drawing.Point(335, 5)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(44, 13)
        Me.lblRange.TabIndex = 26
        Me.lblRange.Text = "Range"
        '
        'lblExactSearch
        '
        Me.lblExactSearch.AutoSize = True
        Me.lblExactSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExactSearch.Location = New System.Drawing.Point(132, 5)
        Me.lblExactSearch.Name = "lblExactSearch"
        Me.lblExactSearch.Size = New System.Drawing.Size(83, 13)
        Me.lblExactSearch.TabIndex = 25
        Me.lblExactSearch.Text = "Exact Search"
        '
        'txtSearchAll
        '
        Me.txtSearchAll.Location = New System.Drawing.Point(186, 50)
        Me.txtSearchAll.Name = "txtSearchAll"
        Me.txtSearchAll.Size = New System.Drawing.Size(360, 20)
        Me.txtSearchAll.TabIndex = 22
        '
        'lblSearchAll
        '
        Me.lblSearchAll.AutoSize = True
        Me.lblSearchAll.Location = New System.Drawing.Point(20, 53)
        Me.lblSearchAll.Name = "lblSearchAll"
        Me.lblSearchAll.Size = New System.Drawing.Size(156, 13)
        Me.lblSearchAll.TabIndex = 21
        Me.lblSearchAll.Text = "Search Across all Search Fields"
        '
        'txtMaxRows
        '
        Me.txtMaxRows.Location = New System.Drawing.Point(495, 89)
        Me.txtMaxRows.Name = "txtMaxRows"
        Me.txtMaxRows.Size = New System.Drawing.Size(51, 20)
        Me.txtMaxRows.TabIndex = 29
        Me.txtMaxRows.Text = "0"
        Me.txtMaxRows.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMaxRows
        '
        Me.lblMaxRows.AutoSize = True
        Me.lblMaxRows.Location = New System.Drawing.Point(437, 92)
        Me.lblMaxRows.Name = "lblMaxRows"
        Me.lblMaxRows.Size = New System.Drawing.Size(54, 13)
        Me.lblMaxRows.TabIndex = 18
        Me.lblMaxRows.Text = "MaxRows"
        Me.lblMaxRows.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(354, 85)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(71, 26)
        Me.cmdCancel.TabIndex = 27
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdReset.Location = New System.Drawing.Point(279, 85)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(71, 26)
        Me.cmdReset.TabIndex = 24
        Me.cmdReset.Text = "Retrieve All"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdSearch
        '
        Me.cmdSearch.Image = CType(resources.GetObject("cmdSearch.Image"), System.Drawing.Image)
        Me.cmdSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSearch.Location = New System.Drawing.Point(204, 85)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(71, 26)
        Me.cmdSearch.TabIndex = 23
        Me.cmdSearch.Text = "Search"
        Me.cmdSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(71, 0)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(23, 23)
        Me.cmdHelp.TabIndex = 20
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(0, 0)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(72, 23)
        Me.cmdClear.TabIndex = 19
        Me.cmdClear.Text = "Clear Fields"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'ctlSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.picSearchType)
        Me.Controls.Add(Me.lblTypeOfSearch)
        Me.Controls.Add(Me.lblRange)
        Me.Controls.Add(Me.lblExactSearch)
        Me.Controls.Add(Me.txtSearchAll)
        Me.Controls.Add(Me.lblSearchAll)
        Me.Controls.Add(Me.txtMaxRows)
        Me.Controls.Add(Me.lblMaxRows)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdClear)
        Me.Name = "ctlSearch"
        Me.Size = New System.Drawing.Size(555, 122)
        Me.picSearchType.ResumeLayout(False)
        Me.picSearchType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSearchType As System.Windows.Forms.Panel
    Friend WithEvents optUnion As System.Windows.Forms.RadioButton
    Friend WithEvents optInterSection As System.Windows.Forms.RadioButton
    Friend WithEvents lblTypeOfSearch As System.Windows.Forms.Label
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents lblExactSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearchAll As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchAll As System.Windows.Forms.Label
    Friend WithEvents txtMaxRows As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxRows As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button

End Class
