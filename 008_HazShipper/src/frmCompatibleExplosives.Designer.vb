<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompatibleExplosives
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.flxGrid = New System.Windows.Forms.DataGridView()
        CType(Me.flxGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(247, 266)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(97, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(123, 266)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(97, 25)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        '
        'flxGrid
        '
        Me.flxGrid.AllowUserToAddRows = False
        Me.flxGrid.AllowUserToDeleteRows = False
        Me.flxGrid.AllowUserToResizeColumns = False
        Me.flxGrid.AllowUserToResizeRows = False
        Me.flxGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flxGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxGrid.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.flxGrid.Location = New System.Drawing.Point(12, 12)
        Me.flxGrid.MultiSelect = False
        Me.flxGrid.Name = "flxGrid"
        Me.flxGrid.RowHeadersWidth = 50
        Me.flxGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.flxGrid.Size = New System.Drawing.Size(463, 230)
        Me.flxGrid.TabIndex = 16
        '
        'frmCompatibleExplosives
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(487, 303)
        Me.ControlBox = False
        Me.Controls.Add(Me.flxGrid)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompatibleExplosives"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Compatiblity for Explosives"
        CType(Me.flxGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents flxGrid As System.Windows.Forms.DataGridView
End Class
