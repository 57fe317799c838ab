' Builds runtime controls from rows of the arrColumns property table: buttons (on a tab page or on
' SWToolBar) and lookups with paired labels. Each row supplies the layout in twips (converted with
' Twips2Pixel), the tab page, font, tooltip and flags. The row index is stored in Tag, and the
' events are wired to the shared PASS_ and SW_ handlers. SetButtonProperties returns a Button, or
' returns Nothing for a toolbar row after recording the new items in arrFieldProp.
' SetLookupProperties returns the lookup after SetupLookup and the CheckForAddOnTheFly event
' decide whether editing is allowed.
Imports CommonDBLayer

Imports ZenveTecModule
Imports ValvoTo
Imports CyleNix.ctlRadioBox
Imports IxvaRioModule.ctlLookup
Imports IxvaRio.ctlLookup


Partial Public Class ctlReference
	Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Callers get Nothing for rows whose column 39 is nonzero; those toolbar items are kept only
    ''' in arrFieldProp columns 44 and 45.
    ''' </summary>
    Private Function SetButtonProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As Button
        'DESCRIPTION:   Takes the array of button properties and sets them to a
        '               VB Button control

        Dim ctlButton As Button
        Dim ctlToolbarButton As System.Windows.Forms.ToolStripItem
        Dim ctlToolTip As ToolTip

        If NC(arrColumns(intRow, 39)) = 0 Then

            ctlButton = New System.Windows.Forms.Button

            With ctlButton
                .UseVisualStyleBackColor = True
                .ContextMenuStrip = Me.FieldAttr
                ' The button goes on the tab page indexed by column 20, so an index outside the
                ' tab collection throws here.
                tabReference.TabPages.Item(CInt(arrColumns(intRow, 20))).Controls.Add(ctlButton)
                .Visible = True
                ' A positive column 43 sets an explicit tab order; otherwise the row index plus 4
                ' is used, so row 6 gets TabIndex 10.
                .TabIndex = IIf(NC(arrColumns(intRow, 43)) > 0, NC(arrColumns(intRow, 43)), (intRow + 4))

                ' Top keeps its default when column 18 is zero, whereas Left falls back to 2305
                ' twips.
                If NC(arrColumns(intRow, 18)) > 0 Then
                    .Top = Twips2Pixel(arrColumns(intRow, 18))
                End If

                If NC(arrColumns(intRow, 19)) > 0 Then
                    .Left = Twips2Pixel(arrColumns(intRow, 19))
                Else
                    .Left = Twips2Pixel(2305)
                End If

                .Tag = intRow

                ctlToolTip = New ToolTip
                ctlToolTip.SetToolTip(ctlButton, arrColumns(intRow, 2))

                'Set width
                .Width = Twips2Pixel(1000)
                ' Width and height default to 1000 by 315 twips; any nonzero column 3 or 4
                ' overrides them.
                If NC(arrColumns(intRow, 3)) <> 0 Then .Width = Twips2Pixel(arrColumns(intRow, 3))

                'Set height
                .Height = Twips2Pixel(315)
                If NC(arrColumns(intRow, 4)) <> 0 Then .Height = Twips2Pixel(arrColumns(intRow, 4))

                ' Column 35 names the font, defaulting to Microsoft Sans Serif; column 36 gives
                ' the size, defaulting to 8; columns 37 and 38 pass "Y" flags as booleans.
                .Font = CreateFont(IIf(Len(CC(arrColumns(intRow, 35))) > 0, CC(arrColumns(intRow, 35)), "Microsoft Sans Serif"), _
                    IIf(NC(arrColumns(intRow, 36)) > 0, NC(arrColumns(intRow, 36)), 8), _
                    (CC(arrColumns(intRow, 37)) = "Y"), (CC(arrColumns(intRow, 38)) = "Y"))

                .Text = CC(arrColumns(intRow, 29))

                ' An image is applied only when column 46 holds an array, which is treated as the
                ' image bytes.
                If Not IsNothing(arrColumns(intRow, 46)) Then
                    If IsArray(arrColumns(intRow, 46)) Then
                        .Image = ByteArray2Image(arrColumns(intRow, 46))
                    End If 'IsArray
                End If 'IsNothing

            End With

            'Link button/toolbar.
            AddHandler ctlButton.Click, AddressOf PASS_Click
            AddHandler ctlButton.GotFocus, AddressOf PASS_GotFocus
            AddHandler ctlButton.MouseDown, AddressOf PASS_MouseDown
            AddHandler ctlButton.MouseMove, AddressOf PASS_MouseMove
            AddHandler ctlButton.MouseUp, AddressOf PASS_MouseUp

            Return ctlButton
        Else
            ctlToolbarButton = New ToolStripButton

            With ctlToolbarButton
                .Text = CC(arrColumns(intRow, 29))
                .Tag = intRow
                ' The name is "UDF" followed by column 1, so a value of 12 gives UDF12.
                .Name = "UDF" & CC(arrColumns(intRow, 1))

                If IsNothing(arrColumns(intRow, 46)) Or Not IsArray(arrColumns(intRow, 46)) Then
                    .DisplayStyle = ToolStripItemDisplayStyle.Text
                Else
                    .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                    ' Errors while converting the image bytes are suppressed, and if one occurs
                    ' the item falls back to text only. On Error GoTo 0 then restores normal error
                    ' handling.
                    On Error Resume Next
                    .Image = ByteArray2Image(arrColumns(intRow, 46))
                    If Err.Number > 0 Then
                        .DisplayStyle = ToolStripItemDisplayStyle.Text
                    End If
                    On Error GoTo 0
                End If

                .ToolTipText = arrColumns(intRow, 2)

            End With

            ' Inserting at Count - 5 keeps the last five toolbar items at the end; with 8 items
            ' the button goes in at position 3.
            Me.SWToolBar.Items.Insert(Me.SWToolBar.Items.Count - 5, ctlToolbarButton)

            'Link button/toolbar.
            AddHandler ctlToolbarButton.Click, AddressOf PASS_Click
            AddHandler ctlToolbarButton.MouseDown, AddressOf PASS_MouseDown
            AddHandler ctlToolbarButton.MouseMove, AddressOf PASS_MouseMove
            AddHandler ctlToolbarButton.MouseUp, AddressOf PASS_MouseUp


            Me.arrFieldProp(intRow, 44) = ctlToolbarButton

            ' The separator is inserted at the same computed position, so it lands after the
            ' button and still ahead of the last five items.
            ctlToolbarButton = New ToolStripSeparator
            Me.SWToolBar.Items.Insert(Me.SWToolBar.Items.Count - 5, ctlToolbarButton)
            Me.arrFieldProp(intRow, 45) = ctlToolbarButton

            SetButtonProperties = Nothing
        End If

    End Function

    ''' <summary>
    ''' Unlike the button builder, this always returns the new lookup. Its label is kept in
    ''' arrFieldProp column 45.
    ''' </summary>
    Private Function SetLookupProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As ctlLookup
        'DESCRIPTION:   Takes the array of lookup properties and sets them to a
        '               lookup control

        Dim ctlLook As ctlLookup
        Dim Label As Label
        Dim blnAddAllowed As Boolean
        Dim blnResetAddAllowed As Boolean
        Dim lngAddOnTheFlyTableNumber As Long

        ctlLook = New ctlLookup
        With ctlLook
            .AllowEdit = True
            ' SetupLookup receives columns 15 and 7, and afterwards blnAddAllowed and
            ' lngAddOnTheFlyTableNumber are read to decide whether editing can stay enabled.
            SetupLookup(objRefCommonDB, objSWCommonDB, intDBType, ctlLook, Me.TableNumber, arrColumns(intRow, 15), arrColumns(intRow, 7), MaxRows, WildChar, m_strFlags, blnAddAllowed, lngAddOnTheFlyTableNumber)

            blnResetAddAllowed = blnAddAllowed
            If blnAddAllowed Then
                'Raise event to indicate that add-on-the-fly may be allowed (depends on the user
                'appwide options setting).
                RaiseEvent CheckForAddOnTheFly(lngAddOnTheFlyTableNumber, blnResetAddAllowed)
            End If
            ' Editing ends up enabled only if blnResetAddAllowed is still true after the event;
            ' when blnAddAllowed is false, no event is raised and editing is off.
            .AllowEdit = blnResetAddAllowed
            .ContextMenuStrip = Me.FieldAttr
            Me.tabReference.TabPages.Item(CInt(arrColumns(intRow, 20))).Controls.Add(ctlLook)

            ' Anything other than "Y" in column 23 hides the lookup.
            .Visible = (CC(arrColumns(intRow, 23)) = "Y")
            .TabIndex = IIf(NC(arrColumns(intRow, 43)) > 0, NC(arrColumns(intRow, 43)), (intRow + 4))
            If NC(arrColumns(intRow, 19)) > 0 Then
                .Left = Twips2Pixel(arrColumns(intRow, 19))
            Else
                .Left = Twips2Pixel(2305)
            End If

            Label = CreateLabel(arrColumns, intRow)
            'Same as for Cell
            Me.arrFieldProp(intRow, 45) = Label
            Me.tabReference.TabPages.Item(CInt(arrColumns(intRow, 20))).Controls.Add(Label)

            ' Without a top in column 18, the lookup aligns with its label's top.
            If NC(arrColumns(intRow, 18)) > 0 Then
                .Top = Twips2Pixel(arrColumns(intRow, 18))
            Else
                .Top = Label.Top
            End If
            ' The label sits 2 pixels left of the lookup: a lookup at Left 150 with an 80-pixel
            ' label puts the label at Left 68.
            Label.Left = CInt(.Left - Label.Width - 2)

            Label.Tag = intRow
            .Tag = intRow

            .UniqueID = intRow

            .ToolTip = arrColumns(intRow, 2)
            .FocusSelect = FocusSelect
            ' Columns 30 and 8 are "Y" flags; column 8 also chooses between the required and
            ' unrequired back colors below.
            .EmptyIsValid = (arrColumns(intRow, 30) = "Y")
            .FieldRequired = (arrColumns(intRow, 8) = "Y")
            .Width = Twips2Pixel(1000)
            If NC(arrColumns(intRow, 3)) <> 0 Then .Width = Twips2Pixel(arrColumns(intRow, 3))
            .Height = Twips2Pixel(315)
            If NC(arrColumns(intRow, 4)) <> 0 Then .Height = Twips2Pixel(arrColumns(intRow, 4))
            If CC(arrColumns(intRow, 8)) = "Y" Then
                .BackColor = lngReqColor
            Else
                .BackColor = lngUnReqColor
            End If

            .Font = CreateFont(IIf(Len(CC(arrColumns(intRow, 35))) > 0, CC(arrColumns(intRow, 35)), "Microsoft Sans Serif"), _
                IIf(NC(arrColumns(intRow, 36)) > 0, NC(arrColumns(intRow, 36)), 8), _
                (CC(arrColumns(intRow, 37)) = "Y"), (CC(arrColumns(intRow, 38)) = "Y"))

        End With

        AddHandler ctlLook.Change, AddressOf SW_Change
        AddHandler ctlLook.Click, AddressOf SW_Click
        AddHandler ctlLook.DblClick, AddressOf SW_DblClick
        AddHandler ctlLook.DropDownChange, AddressOf SW_DropDownChange
        AddHandler ctlLook.GotFocus, AddressOf SW_GotFocus
        AddHandler ctlLook.KeyDown, AddressOf SW_KeyDown
        AddHandler ctlLook.KeyPress, AddressOf SW_KeyPress
        AddHandler ctlLook.MouseDown, AddressOf SW_MouseDown
        AddHandler ctlLook.MouseMove, AddressOf SW_MouseMove
        AddHandler ctlLook.MouseUp, AddressOf SW_MouseUp

        ' A "Y" in column 32 makes this lookup the default focus control, and a later flagged row
        ' replaces an earlier one.
        If CC(arrColumns(intRow, 32)) = "Y" Then
            bolFirstControlSet = True
            ctlDefaultFocus = ctlLook
        End If

        SetLookupProperties = ctlLook


    End Function

End Class
