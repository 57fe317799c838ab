Imports CyleNix
Imports IxvaRio
Partial Public Class ctlReference
	Inherits UserControl

	Private Function SetDateProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As ctlDateBox

		'	create a enw instance of the DateBox control
		Dim ctlCurControl As New ctlDateBox
		Dim lblCurLabel As Label

		With ctlCurControl

			'	set all properties, colors + events					
			.ContextMenuStrip = FieldAttr

			'	add the control to the user control
			tabReference.TabPages(CInt(arrColumns(intRow, 20))).Controls.Add(ctlCurControl)

			' Only an exact "Y" in column 23 makes the field visible.
			.Visible = (Utility.CC(arrColumns(intRow, 23)) = "Y")

			'	tabindex
			.TabIndex = IIf(Utility.NC(arrColumns(intRow, 43)) > 0, Utility.NC(arrColumns(intRow, 43)), intRow + 4)

			'	Position
			'	left column
			If Utility.NC(arrColumns(intRow, 19)) > 0 Then
				' A left of zero or less uses the 2305-twip default column.
				.Left = Utility.Twips2Pixel(arrColumns(intRow, 19))
			Else
				.Left = Utility.Twips2Pixel(2305)	'	that's my default left column
			End If


			'	color 
			If Utility.CC(arrColumns(intRow, 8)) = "Y" Then
				.BackColor = lngReqColor
			Else
				.BackColor = lngUnReqColor
			End If

			' 	Let's do the label, so we know where to put it
			lblCurLabel = CreateLabel(arrColumns, intRow)

			'	save the label so we can refer to it again
			arrFieldProp(intRow, 45) = lblCurLabel

			'	Add label to form
			tabReference.TabPages(CInt(arrColumns(intRow, 20))).Controls.Add(lblCurLabel)

			'	top
			If Utility.NC(arrColumns(intRow, 18)) > 0 Then
				.Top = Utility.Twips2Pixel(arrColumns(intRow, 18))
			Else
				.Top = lblCurLabel.Top
			End If

			'	label goes to the left of the textbox				
			lblCurLabel.Left = .Left - lblCurLabel.Width - 2

			'	Here we can add some ZenveTec specific code
			lblCurLabel.Tag = intRow
			' The row index in Tag identifies the field when it is dropped elsewhere.
			.Tag = intRow


			'	make sure the control knows where to find the data
			.UniqueID = intRow
			.ToolTip = arrColumns(intRow, 2)
			' HourFormat is copied when the box is built; changing it later does not update
			' existing boxes.
			.HourFormat = HourFormat
			.UseAMPM = (Utility.CC(arrColumns(intRow, 56)) = "Y")
			' Drop-down and spinner show unless the column is exactly "N"; empty means shown,
			' unlike UseAMPM, which needs "Y".
			.ShowDateDrop = (Utility.CC(arrColumns(intRow, 54)) <> "N")
			.ShowSpinner = (Utility.CC(arrColumns(intRow, 53)) <> "N")
			.ShowCentury = True

			If Utility.CC(arrColumns(intRow, 31)) = "Y" Then
				.ShowTime = True
			End If

			.Width = Utility.Twips2Pixel(1000)
			' NC is used as a Boolean, so any non-zero width replaces the 1000-twip default and
			' zero keeps it.
			If Utility.NC(arrColumns(intRow, 3)) Then .Width = Utility.Twips2Pixel(arrColumns(intRow, 3))

			.Height = Utility.Twips2Pixel(315)
			If Utility.NC(arrColumns(intRow, 4)) Then .Height = Utility.Twips2Pixel(arrColumns(intRow, 4))

			' An empty font name falls back to Microsoft Sans Serif, and a size of zero or less
			' falls back to 8.
			.Font = Utility.CreateFont(IIf(Len(Utility.CC(arrColumns(intRow, 35))) > 0, Utility.CC(arrColumns(intRow, 35)), "Microsoft Sans Serif"), IIf(Utility.NC(arrColumns(intRow, 36)) > 0, Utility.NC(arrColumns(intRow, 36)), 8), Utility.CC(arrColumns(intRow, 37)) = "Y", Utility.CC(arrColumns(intRow, 38)) = "Y", False)

		End With

		'	Handle Events (on user defined fields only)
		AddHandler ctlCurControl.Change, AddressOf SW_Change
		AddHandler ctlCurControl.Click, AddressOf SW_Click
		AddHandler ctlCurControl.GotFocus, AddressOf SW_GotFocus
		AddHandler ctlCurControl.KeyDown, AddressOf SW_KeyDown
		AddHandler ctlCurControl.KeyPress, AddressOf SW_KeyPress
		AddHandler ctlCurControl.MouseDown, AddressOf SW_MouseDown
		AddHandler ctlCurControl.MouseMove, AddressOf SW_MouseMove
		AddHandler ctlCurControl.MouseUp, AddressOf SW_MouseUp

		'	set Focus to first control
		If Utility.CC(arrColumns(intRow, 32)) = "Y" Then

			' Each row flagged "Y" in column 32 overwrites this, so the last flagged row built
			' gets default focus.
			bolFirstControlSet = True
			ctlDefaultFocus = ctlCurControl

		End If

		Return ctlCurControl 'Return the date control

	End Function

	Private Function SetLineProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As PictureBox

		' create a new instance of a picture box control
		Dim ctlCurControl As New System.Windows.Forms.PictureBox
		Dim ctlToolTip As New System.Windows.Forms.ToolTip

		With ctlCurControl

			.ContextMenuStrip = FieldAttr

			' add the control to the user control
			tabReference.TabPages(CInt(arrColumns(intRow, 20))).Controls.Add(ctlCurControl)

			' set all the properties
			.Visible = True
			.BackColor = Color.Black

			'  Position box
			'  top
			If Utility.NC(arrColumns(intRow, 18)) > 0 Then
				' With no top given, the line keeps Top at 0, as frames do.
				.Top = Utility.Twips2Pixel(arrColumns(intRow, 18))
			End If

			'   left 
			If Utility.NC(arrColumns(intRow, 19)) > 0 Then
				.Left = Utility.Twips2Pixel(arrColumns(intRow, 19))
			Else
				.Left = Utility.Twips2Pixel(2305) 'that's my default left column
			End If

			.Tag = intRow
			ctlToolTip.SetToolTip(ctlCurControl, arrColumns(intRow, 2))

			' The default width is 2 pixels, not twips, so a line with no width set draws as a
			' thin vertical bar.
			.Width = 2
			If Utility.NC(arrColumns(intRow, 3)) Then .Width = Utility.Twips2Pixel(arrColumns(intRow, 3))

			.Height = Utility.Twips2Pixel(1000)

			If Utility.NC(arrColumns(intRow, 4)) Then .Height = Utility.Twips2Pixel(arrColumns(intRow, 4))

		End With

		'	add a few events
		AddHandler ctlCurControl.Click, AddressOf PASS_Click
		AddHandler ctlCurControl.GotFocus, AddressOf PASS_Click
		AddHandler ctlCurControl.MouseDown, AddressOf PASS_MouseDown
		AddHandler ctlCurControl.MouseMove, AddressOf PASS_MouseMove
		AddHandler ctlCurControl.MouseUp, AddressOf PASS_MouseUp

		arrFieldProp(intRow, 44) = ctlCurControl

		' The caller gets Nothing; the line is kept in arrFieldProp(intRow, 44) and on its tab
		' page.
		Return Nothing

	End Function

	Private Function SetFrameProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As Control

		Dim ctlCurControl As Control
		'	dimension the pass-thru control
		Dim ctlToolTip As New System.Windows.Forms.ToolTip

		' Column 68 "Y" gives a Panel; otherwise a GroupBox is built, whose caption comes from
		' column 29.
		If Utility.CC(arrColumns(intRow, 68)) = "Y" Then
			ctlCurControl = New System.Windows.Forms.Panel
		Else
			ctlCurControl = New System.Windows.Forms.GroupBox
		End If

		With ctlCurControl

			.ContextMenuStrip = FieldAttr

			' AllowDrop is copied from AllowMove when the frame is built, so changing AllowMove
			' later does not affect existing frames.
			.AllowDrop = AllowMove

			tabReference.TabPages(CInt(arrColumns(intRow, 20))).Controls.Add(ctlCurControl)


			.Visible = True

			If Utility.NC(arrColumns(intRow, 18)) > 0 Then
				.Top = Utility.Twips2Pixel(arrColumns(intRow, 18))
			End If

			If Utility.NC(arrColumns(intRow, 19)) > 0 Then
				.Left = Utility.Twips2Pixel(arrColumns(intRow, 19))
			Else
				.Left = Utility.Twips2Pixel(2305) 'that's my default left column
			End If

			.Tag = intRow
			ctlToolTip.SetToolTip(ctlCurControl, arrColumns(intRow, 2))

			.Width = Utility.Twips2Pixel(1000)
			If Utility.NC(arrColumns(intRow, 3)) Then .Width = Utility.Twips2Pixel(arrColumns(intRow, 3))

			.Height = Utility.Twips2Pixel(315)
			If Utility.NC(arrColumns(intRow, 4)) Then .Height = Utility.Twips2Pixel(arrColumns(intRow, 4))

			.Font = Utility.CreateFont(IIf(Len(Utility.CC(arrColumns(intRow, 35))) > 0, Utility.CC(arrColumns(intRow, 35)), "Microsoft Sans Serif"), IIf(Utility.NC(arrColumns(intRow, 36)) > 0, Utility.NC(arrColumns(intRow, 36)), 8), Utility.CC(arrColumns(intRow, 37)) = "Y", Utility.CC(arrColumns(intRow, 38)) = "Y", False)


			.Text = Utility.CC(arrColumns(intRow, 29))

		End With


		'	add a few events
		AddHandler ctlCurControl.DoubleClick, AddressOf PASS_DoubleClick
		AddHandler ctlCurControl.DragEnter, AddressOf PASS_DragEnter
		AddHandler ctlCurControl.DragDrop, AddressOf PASS_DragDrop
		AddHandler ctlCurControl.GotFocus, AddressOf PASS_GotFocus
		AddHandler ctlCurControl.MouseDown, AddressOf PASS_MouseDown
		AddHandler ctlCurControl.MouseMove, AddressOf PASS_MouseMove
		AddHandler ctlCurControl.MouseUp, AddressOf PASS_MouseUp

		Return ctlCurControl 'Return the frame

	End Function

	Private Sub PASS_DragEnter(sender As Object, e As DragEventArgs)

		' Every drag over a frame shows Copy; only the drop handler checks AllowMove.
		e.Effect = DragDropEffects.Copy

	End Sub

	Private Sub PASS_DragDrop(sender As Object, e As DragEventArgs)

		' Get the drop location relative to the target control
		Dim DropLocation As Point = sender.PointToClient(New Point(e.X, e.Y))

		' Drop coordinates are converted to the frame's client area, and ResetControl takes Y
		' before X. The row comes from the dragged control's Tag, which the Set*Properties
		' functions set to intRow.
		If AllowMove AndAlso Not IsNothing(m_objDraggedControl) Then ResetControl(Strings.Left(m_objDraggedControl.name, 8) = "flexGrid", CInt(m_objDraggedControl.Tag), DropLocation.Y, DropLocation.X, 0L, 0L, sender, 0, "", "", 0L)

		'	reset parameters
		pbolDragging = False
		' State is cleared even when no move happened, so a later drop without a fresh drag moves
		' nothing.
		m_objDraggedControl = Nothing
		pintLastX = 0
		pintLastY = 0

	End Sub
End Class
