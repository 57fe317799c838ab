' Builds the text box controls of the reference screen from one row of a column-definition array
' and shows an optional extra toolbar button. Each builder puts the text box and a label from
' CreateLabel on the tab page that column 20 selects, and records the label in
' arrFieldProp(intRow, 45). It then sets position, size and font from twip values, falling back to
' defaults when a column is empty or zero, and wires the box to the shared SW_ event handlers.
' SetTextProperties adds visibility, colour, case, mask and length rules and may mark the box for
' default focus.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer
Imports CyleNix

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds an always-visible box whose label text comes from column 29; unlike SetTextProperties
    ''' it wires no Change handler and applies no mask, case or length rules.
    ''' </summary>
    Private Function SetUDFBoxProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As clsTextBox

        Dim ctlLabel As Label

        Dim txtA As clsTextBox = New clsTextBox
        With txtA
            .ContextMenuStrip = FieldAttr

            tabReference.TabPages.Item(arrColumns(intRow, 20)).Controls.Add(txtA)
            .Visible = True

            ' Column 43 gives an explicit tab order; without it the row's position is used, so row
            ' 3 gets TabIndex 7.
            .TabIndex = IIf(Utility.NC(arrColumns(intRow, 43)) > 0, Utility.NC(arrColumns(intRow, 43)), intRow + 4)

            ctlLabel = CreateLabel(arrColumns, intRow)
            arrFieldProp(intRow, 45) = ctlLabel
            tabReference.TabPages.Item(arrColumns(intRow, 20)).Controls.Add(ctlLabel)
            ctlLabel.Text = Utility.CC(arrColumns(intRow, 29))
            If Utility.NC(arrColumns(intRow, 19)) > 0 Then
                .Left = Utility.Twips2Pixel(arrColumns(intRow, 19))
            Else
                ' With no stored left, the box starts at 2305 twips from the tab page's edge.
                .Left = Utility.Twips2Pixel(2305)
            End If
            If Utility.NC(arrColumns(intRow, 18)) > 0 Then
                .Top = Utility.Twips2Pixel(arrColumns(intRow, 18))
            Else
                ' With no stored top, the box lines up with the label, which CreateLabel has
                ' already placed.
                .Top = ctlLabel.Top
            End If
            ' The label ends 2 pixels before the box, so with the box at 150 pixels and a label
            ' 100 pixels wide, the label's Left is 48; this needs .Left set first.
            ctlLabel.Left = .Left - ctlLabel.Width - 2
            ctlLabel.Tag = intRow
            .Tag = intRow
            .UniqueID = intRow
            .ToolTip = arrColumns(intRow, 2)
            ' The default is 1000 by 315 twips; any nonzero value in column 3 or 4 replaces it,
            ' negatives included.
            .Width = Utility.Twips2Pixel(1000)
            If Utility.NC(arrColumns(intRow, 3)) <> 0 Then
                .Width = Utility.Twips2Pixel(arrColumns(intRow, 3))
            End If
            .Height = Utility.Twips2Pixel(315)
            If Utility.NC(arrColumns(intRow, 4)) <> 0 Then
                .Height = Utility.Twips2Pixel(arrColumns(intRow, 4))
            End If
            ' Column 35 gives the font name, defaulting to Microsoft Sans Serif, and column 36 the
            ' size, defaulting to 8; a Y in column 37 or 38 sets the two style flags.
            .Font = Utility.CreateFont(IIf(Len(Utility.CC(arrColumns(intRow, 35))) > 0, Utility.CC(arrColumns(intRow, 35)), "Microsoft Sans Serif"), IIf(Utility.NC(arrColumns(intRow, 36)) > 0, Utility.NC(arrColumns(intRow, 36)), 8), Utility.CC(arrColumns(intRow, 37)) = "Y", Utility.CC(arrColumns(intRow, 38)) = "Y", False)
            .Text = ""
        End With
        AddHandler txtA.Click, AddressOf SW_Click
        AddHandler txtA.DblClick, AddressOf SW_DblClick
        AddHandler txtA.GotFocus, AddressOf SW_GotFocus
        AddHandler txtA.KeyDown, AddressOf SW_KeyDown
        AddHandler txtA.KeyPress, AddressOf SW_KeyPress
        AddHandler txtA.KeyUp, AddressOf SW_KeyUp
        AddHandler txtA.MouseDown, AddressOf SW_MouseDown
        AddHandler txtA.MouseMove, AddressOf SW_MouseMove
        AddHandler txtA.MouseUp, AddressOf SW_MouseUp
        Return txtA

    End Function

    ''' <summary>
    ''' Set the button caption and tooltip and switch it on
    ''' </summary>
    ''' <param name="strCaption">Button Caption</param>
    ''' <param name="strToolTip">Button Tooltip</param>
    Public Sub SetExtraButton(ByVal strCaption As String, ByVal strToolTip As String)

        cmdExtra.Text = strCaption
        cmdExtra.ToolTipText = strToolTip
        cmdExtra.Visible = True
        cmdExtraSep.Visible = True
        ' Lets pending window messages run so the button shows at once.
        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Function SetTextProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As clsTextBox

        'This function creates a screen presentation control that is a textbox
        Dim ctlLabel As Label
        Dim txtA As clsTextBox = New clsTextBox
        Dim tabT As TabPage
        With txtA
            .ContextMenuStrip = FieldAttr
            tabT = tabReference.TabPages.Item(arrColumns(intRow, 20))
            tabT.Controls.Add(txtA)
            ' Unlike the UDF box, this one is shown only when column 23 is Y.
            .Visible = (arrColumns(intRow, 23) = "Y")

            .TabIndex = IIf(Utility.NC(arrColumns(intRow, 43)) > 0, Utility.NC(arrColumns(intRow, 43)), intRow + 4)
            If arrColumns(intRow, 25) = "Y" Then .TabStop = False

            If Utility.NC(arrColumns(intRow, 19)) > 0 Then
                .Left = Utility.Twips2Pixel(arrColumns(intRow, 19))
            Else
                .Left = Utility.Twips2Pixel(2305)
            End If
            ' Column 8 set to Y picks the required-field colour; any other value picks the
            ' optional one.
            If Utility.CC(arrColumns(intRow, 8)) = "Y" Then
                .BackColor = lngReqColor
            Else
                .BackColor = lngUnReqColor
            End If

            ctlLabel = CreateLabel(arrColumns, intRow)
            arrFieldProp(intRow, 45) = ctlLabel
            tabT.Controls.Add(ctlLabel)
            If Utility.NC(arrColumns(intRow, 18)) > 0 Then
                .Top = Utility.Twips2Pixel(arrColumns(intRow, 18))
            Else
                .Top = ctlLabel.Top
            End If
            ctlLabel.Left = .Left - ctlLabel.Width - 2
            ctlLabel.Tag = intRow
            ' Copies the control-wide FocusSelect setting onto the box.
            .FocusSelect = FocusSelect

            .Tag = intRow
            .UniqueID = intRow
            .ToolTip = arrColumns(intRow, 2)
            ' Column 47 set to N removes the box from the tab order; any other value keeps it in.
            .TabStop = IIf(arrColumns(intRow, 47) = "N", False, True)
            .Multiline = Utility.CC(arrColumns(intRow, 48)) = "Y"

            ' Y, P and F pick upper, proper and first-proper case; any other value leaves the
            ' box's default style.
            Select Case Utility.CC(arrColumns(intRow, 12))

                Case "Y"
                    .CaseStyle = clsTextBox.CaseStyleType.Upper
                Case "P"
                    .CaseStyle = clsTextBox.CaseStyleType.Proper
                Case "F"
                    .CaseStyle = clsTextBox.CaseStyleType.FirstProper

            End Select

            .Width = Utility.Twips2Pixel(1000)
            If Utility.NC(arrColumns(intRow, 3)) <> 0 Then
                .Width = Utility.Twips2Pixel(arrColumns(intRow, 3))
            End If
            .Height = Utility.Twips2Pixel(315)
            If Utility.NC(arrColumns(intRow, 4)) <> 0 Then
                .Height = Utility.Twips2Pixel(arrColumns(intRow, 4))
            End If
            ' Mask and character table are cleared first, so a blank column 5 leaves no mask.
            .Mask = ""
            .CharacterTable = ""
            If Trim(Utility.CC(arrColumns(intRow, 5))) <> "" Then
                .Mask = arrColumns(intRow, 5)
                ' Keeps the box's text as it stands once the mask is applied.
                arrFieldProp(intRow, 19) = .Text
                ' The character table from column 6 is loaded only when the mask contains a
                ' question mark.
                If InStr(arrColumns(intRow, 5), "?") > 0 Then
                    .CharacterTable = arrColumns(intRow, 6)
                End If
            End If
            ' Zero stays unless column 11 holds a positive length.
            .MaxCharacters = 0
            If Utility.NC(arrColumns(intRow, 11)) > 0 Then
                .MaxCharacters = arrColumns(intRow, 11)
            End If

            .Font = Utility.CreateFont(IIf(Len(Utility.CC(arrColumns(intRow, 35))) > 0, Utility.CC(arrColumns(intRow, 35)), "Microsoft Sans Serif"), IIf(Utility.NC(arrColumns(intRow, 36)) > 0, Utility.NC(arrColumns(intRow, 36)), 8), Utility.CC(arrColumns(intRow, 37)) = "Y", Utility.CC(arrColumns(intRow, 38)) = "Y", False)
            .Text = ""
        End With

        ' Change is wired only here, so only these boxes reach SW_Change.
        AddHandler txtA.Change, AddressOf SW_Change
        AddHandler txtA.Click, AddressOf SW_Click
        AddHandler txtA.DblClick, AddressOf SW_DblClick
        AddHandler txtA.GotFocus, AddressOf SW_GotFocus
        AddHandler txtA.KeyDown, AddressOf SW_KeyDown
        AddHandler txtA.KeyPress, AddressOf SW_KeyPress
        AddHandler txtA.KeyUp, AddressOf SW_KeyUp
        AddHandler txtA.MouseDown, AddressOf SW_MouseDown
        AddHandler txtA.MouseMove, AddressOf SW_MouseMove
        AddHandler txtA.MouseUp, AddressOf SW_MouseUp

        ' A Y in column 32 makes this box the default focus target; if several rows carry Y, the
        ' latest call wins.
        If arrColumns(intRow, 32) = "Y" Then bolFirstControlSet = True : ctlDefaultFocus = txtA
        Return txtA

    End Function
End Class
