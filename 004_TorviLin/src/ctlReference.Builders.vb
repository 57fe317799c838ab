Imports CyleNix

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    ' The control builders for the field kinds that SetupControls names and the other
    ' ctlReference files do not hold. They place a field as SetTextProperties does: on the tab
    ' page of column 20, at CTOP/CLEFT (twips), CSIZE/CHEIGHT, with the row index in Tag.

    Private Sub PlaceField(ByVal ctlField As Control, ByVal arrColumns As Object, ByVal intRow As Integer, ByVal blnLabel As Boolean)
        Dim lblField As Label
        ' The page index comes from column 20 through CInt and must name an existing page of
        ' tabReference. The field is added to that page before any size or position is set.
        tabReference.TabPages(CInt(arrColumns(intRow, 20))).Controls.Add(ctlField)
        With ctlField
            .ContextMenuStrip = FieldAttr
            ' Only an exact "Y" in column 23 shows the field. Any other value, including an empty
            ' one, leaves it hidden.
            .Visible = (Utility.CC(arrColumns(intRow, 23)) = "Y")
            ' A positive column 43 gives the tab order. Otherwise the row index plus 4 is used, so
            ' row 0 with no order set gets TabIndex 4.
            .TabIndex = IIf(Utility.NC(arrColumns(intRow, 43)) > 0, Utility.NC(arrColumns(intRow, 43)), intRow + 4)
            ' Left, Width and Height are read in twips and converted by Twips2Pixel. A Left that
            ' is not positive falls back to 2305 twips.
            .Left = Utility.Twips2Pixel(IIf(Utility.NC(arrColumns(intRow, 19)) > 0, arrColumns(intRow, 19), 2305))
            ' Here only zero takes the default, 1000 twips for Width and 315 for Height. Left and
            ' Top test for a positive value instead.
            .Width = Utility.Twips2Pixel(IIf(Utility.NC(arrColumns(intRow, 3)) <> 0, arrColumns(intRow, 3), 1000))
            .Height = Utility.Twips2Pixel(IIf(Utility.NC(arrColumns(intRow, 4)) <> 0, arrColumns(intRow, 4), 315))
            ' Font name comes from column 35, defaulting to "Microsoft Sans Serif", and size from
            ' column 36, defaulting to 8. Columns 37 and 38 pass as "Y" flags in CreateFont's
            ' third and fourth arguments, and the fifth is always False.
            .Font = Utility.CreateFont(IIf(Len(Utility.CC(arrColumns(intRow, 35))) > 0, Utility.CC(arrColumns(intRow, 35)), "Microsoft Sans Serif"), IIf(Utility.NC(arrColumns(intRow, 36)) > 0, Utility.NC(arrColumns(intRow, 36)), 8), Utility.CC(arrColumns(intRow, 37)) = "Y", Utility.CC(arrColumns(intRow, 38)) = "Y", False)
            .Tag = intRow
            If blnLabel Then
                ' The caption is stored at arrFieldProp(intRow, 45), which lets a later builder
                ' such as SetMemoProperties move it after placement. It goes on the same page as
                ' its field.
                lblField = CreateLabel(arrColumns, intRow)
                arrFieldProp(intRow, 45) = lblField
                tabReference.TabPages(CInt(arrColumns(intRow, 20))).Controls.Add(lblField)
                ' Without a positive column 18, the field takes its caption's Top, so both sit on
                ' one line.
                .Top = IIf(Utility.NC(arrColumns(intRow, 18)) > 0, Utility.Twips2Pixel(arrColumns(intRow, 18)), lblField.Top)
                ' The caption ends 2 pixels left of the field. For example, a field at Left 154
                ' with a 60-pixel caption puts the caption at Left 92.
                lblField.Left = .Left - lblField.Width - 2
            ElseIf Utility.NC(arrColumns(intRow, 18)) > 0 Then
                ' Without a caption, a field with no positive column 18 keeps the Top it had when
                ' created.
                .Top = Utility.Twips2Pixel(arrColumns(intRow, 18))
            End If
        End With
        ' Column 32 "Y" makes this field the default focus. If several rows are marked, the last
        ' one placed wins.
        If Utility.CC(arrColumns(intRow, 32)) = "Y" Then bolFirstControlSet = True : ctlDefaultFocus = ctlField
    End Sub

    ''' <summary>
    ''' Plain WinForms controls get these six mouse and focus events through the PASS_ handlers. The
    ''' double and memo boxes wire their own events to the SW_ handlers instead.
    ''' </summary>
    Private Sub PassEvents(ByVal ctlField As Control)
        AddHandler ctlField.Click, AddressOf PASS_Click
        AddHandler ctlField.DoubleClick, AddressOf PASS_DoubleClick
        AddHandler ctlField.GotFocus, AddressOf PASS_GotFocus
        AddHandler ctlField.MouseDown, AddressOf PASS_MouseDown
        AddHandler ctlField.MouseMove, AddressOf PASS_MouseMove
        AddHandler ctlField.MouseUp, AddressOf PASS_MouseUp
    End Sub

    Private Function SetTabProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As TabControl
        ' A container of UDFTABS pages (column 40), numbered; the screen's handlers caption them.
        Dim tabField As New TabControl
        Dim i As Integer
        ' At least one page is always created, even when column 40 is zero or empty. For example,
        ' 3 gives pages "1", "2" and "3", each accepting drops as AllowMove says.
        For i = 0 To Utility.Max(Utility.NC(arrColumns(intRow, 40)), 1) - 1
            tabField.TabPages.Add(CStr(i + 1))
            tabField.TabPages(i).AllowDrop = AllowMove
        Next
        PlaceField(tabField, arrColumns, intRow, False)
        ' This forces the container visible, overriding the column 23 setting that PlaceField
        ' applied.
        tabField.Visible = True
        ' Only click and the three mouse events are wired here. DoubleClick and GotFocus are left
        ' out, unlike PassEvents.
        AddHandler tabField.Click, AddressOf PASS_Click
        AddHandler tabField.MouseDown, AddressOf PASS_MouseDown
        AddHandler tabField.MouseMove, AddressOf PASS_MouseMove
        AddHandler tabField.MouseUp, AddressOf PASS_MouseUp
        Return tabField
    End Function

    Private Function SetDoubleProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As ctlDoubleBox
        Dim dblField As New ctlDoubleBox
        ' PlaceField runs first, so the caption and position exist before the box's own properties
        ' are set.
        PlaceField(dblField, arrColumns, intRow, True)
        With dblField
            ' Column 8 "Y" marks a required field and picks lngReqColor; any other value gives
            ' lngUnReqColor.
            .BackColor = IIf(Utility.CC(arrColumns(intRow, 8)) = "Y", lngReqColor, lngUnReqColor)
            .FocusSelect = FocusSelect
            .UniqueID = intRow
            .ToolTip = arrColumns(intRow, 2)
            ' Column 45 "Y" turns on value spinning.
            .Spin = IIf(Utility.CC(arrColumns(intRow, 45)) = "Y", clsControls.SpinType.ValueSpin, clsControls.SpinType.NoSpin)
            .MinValue = Utility.NC(arrColumns(intRow, 63))
            .MaxValue = Utility.NC(arrColumns(intRow, 64))
            .DecimalPlaces = Utility.NC(arrColumns(intRow, 14))
            .CustomFormat = Utility.CC(arrColumns(intRow, 59))
        End With
        AddHandler dblField.Change, AddressOf SW_Change
        ' Spin steps reach SW_SpinChanged, separately from the text Change event.
        AddHandler dblField.ValueChanged, AddressOf SW_SpinChanged
        AddHandler dblField.Click, AddressOf SW_Click
        AddHandler dblField.DblClick, AddressOf SW_DblClick
        AddHandler dblField.GotFocus, AddressOf SW_GotFocus
        AddHandler dblField.KeyDown, AddressOf SW_KeyDown
        AddHandler dblField.KeyPress, AddressOf SW_KeyPress
        AddHandler dblField.MouseDown, AddressOf SW_MouseDown
        AddHandler dblField.MouseMove, AddressOf SW_MouseMove
        AddHandler dblField.MouseUp, AddressOf SW_MouseUp
        Return dblField
    End Function

    Private Function SetMemoProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As ctlMemo
        Dim mmoField As New ctlMemo
        PlaceField(mmoField, arrColumns, intRow, True)
        With mmoField
            .BackColor = IIf(Utility.CC(arrColumns(intRow, 8)) = "Y", lngReqColor, lngUnReqColor)
            .UniqueID = intRow
            .ToolTipText = arrColumns(intRow, 2)
            .UseRTF = (Utility.CC(arrColumns(intRow, 44)) = "Y")
            .MaxLength = IIf(Utility.NC(arrColumns(intRow, 11)) > 0, Utility.NC(arrColumns(intRow, 11)), 0)
            ' MemoLabelLeft (column 55) "Y" keeps the caption left of the memo; otherwise it sits above.
            If Utility.CC(arrColumns(intRow, 55)) <> "Y" Then
                ' This depends on PlaceField having stored the caption at column 45, since
                ' blnLabel is True here. The caption is moved to the memo's left edge and the memo
                ' directly below it, overriding any column 18 top.
                arrFieldProp(intRow, 45).Left = .Left
                .Top = arrFieldProp(intRow, 45).Top + arrFieldProp(intRow, 45).Height
            End If
        End With
        AddHandler mmoField.Change, AddressOf SW_Change
        AddHandler mmoField.Click, AddressOf SW_Click
        AddHandler mmoField.DblClick, AddressOf SW_DblClick
        AddHandler mmoField.GotFocus, AddressOf SW_GotFocus
        AddHandler mmoField.KeyDown, AddressOf SW_KeyDown
        AddHandler mmoField.KeyPress, AddressOf SW_KeyPress
        AddHandler mmoField.MouseDown, AddressOf SW_MouseDown
        AddHandler mmoField.MouseMove, AddressOf SW_MouseMove
        AddHandler mmoField.MouseUp, AddressOf SW_MouseUp
        Return mmoField
    End Function

    Private Function SetCheckBoxProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As CheckBox
        Dim chkField As New CheckBox
        PlaceField(chkField, arrColumns, intRow, False)
        chkField.Text = Utility.CC(arrColumns(intRow, 0))
        chkField.FlatStyle = FlatStyle.System
        PassEvents(chkField)
        Return chkField
    End Function

    Private Function SetUDFCheckBoxProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As CheckBox
        ' This reuses the plain check box build, then replaces the column 0 caption with column 29
        ' and forces the box visible regardless of column 23.
        Dim chkField As CheckBox = SetCheckBoxProperties(arrColumns, intRow)
        chkField.Text = Utility.CC(arrColumns(intRow, 29))
        chkField.Visible = True
        Return chkField
    End Function

    Private Function SetOptionProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As RadioButton
        Dim optField As New RadioButton
        PlaceField(optField, arrColumns, intRow, False)
        optField.Text = Utility.CC(arrColumns(intRow, 29))
        optField.Visible = True
        PassEvents(optField)
        Return optField
    End Function

    Private Function SetLabelProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As Label
        Dim lblField As New Label
        PlaceField(lblField, arrColumns, intRow, False)
        lblField.Text = Utility.CC(arrColumns(intRow, 29))
        ' Column 68 "Y" removes the border; anything else draws a single line.
        lblField.BorderStyle = IIf(Utility.CC(arrColumns(intRow, 68)) = "Y", BorderStyle.None, BorderStyle.FixedSingle)
        PassEvents(lblField)
        Return lblField
    End Function

    Private Function SetPictureProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As PictureBox
        Dim picField As New PictureBox
        PlaceField(picField, arrColumns, intRow, True)
        picField.SizeMode = PictureBoxSizeMode.Zoom
        picField.BorderStyle = BorderStyle.FixedSingle
        PassEvents(picField)
        Return picField
    End Function

    ' Labels go behind the fields on every page of a tab control, so a field drawn over a
    ' caption stays visible; a frame goes behind the fields placed over it.
    Private Sub SetLabels2Back(ByVal tabControl As TabControl)
        ' Only direct children of each page are checked, so labels inside a frame keep their
        ' order.
        For Each pagTab As TabPage In tabControl.TabPages
            For Each ctlField As Control In pagTab.Controls
                If TypeOf ctlField Is Label Then ctlField.SendToBack()
            Next
        Next
    End Sub

    Private Sub SetLabels2BackFrame(ByVal ctlFrame As Control)
        ' The frame moves behind its siblings within its own parent only.
        ctlFrame.SendToBack()
    End Sub

End Class
